Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.GroupDisplay.ValuesPrimary.Image = CType(resources.GetObject("GroupDisplay.ValuesPrimary.Image"), System.Drawing.Image)
        Me.btnSpecPagine.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.btnSpecPagine.Image = CType(resources.GetObject("btnSpecPagine.Image"), System.Drawing.Image)
        Me.btnSpecPagine.Text = "Pagine"
        Me.btnSpecPagine.UniqueName = "A61861995C6F45CB52B0AE92C6514B07"
        Me.btnSpecAllarmi.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecAllarmi.Image = CType(resources.GetObject("btnSpecAllarmi.Image"), System.Drawing.Image)
        Me.btnSpecAllarmi.Text = "Allarmi"
        Me.btnSpecAllarmi.UniqueName = "B7A351FD70B4462A31914525FEC67656"
        Me.btnSpecPLC.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecPLC.Image = CType(resources.GetObject("btnSpecPLC.Image"), System.Drawing.Image)
        Me.btnSpecPLC.Text = "Lista Istruzioni"
        Me.btnSpecPLC.UniqueName = "DDC2D3ED216F4B3AEBB6C6880D07F4F9"
        Me.btnSpecFunBlock.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecFunBlock.Image = CType(resources.GetObject("btnSpecFunBlock.Image"), System.Drawing.Image)
        Me.btnSpecFunBlock.Text = "Blocchi Funzione"
        Me.btnSpecFunBlock.UniqueName = "E2BF6F9491E448717BB121572BF7643A"
        Me.btnSpecFunBlock.Visible = False
        '
        'SplitContainerDisplay
        '
        Me.SplitContainerDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDisplay.Location = New System.Drawing.Point(1, 1)
        Me.SplitContainerDisplay.Name = "SplitContainerDisplay"
        '
        'SplitContainerDisplay.Panel1
        '
        Me.SplitContainerDisplay.Panel1.Controls.Add(Me.picHelpPagine)
        Me.SplitContainerDisplay.Panel1.Controls.Add(Me.picPagine)
        Me.SplitContainerDisplay.Panel1.Controls.Add(Me.StatusStripPagine)
        Me.SplitContainerDisplay.Panel1.Controls.Add(Me.VScrollPagine)
        Me.SplitContainerDisplay.Panel1.Controls.Add(Me.HScrollPagine)
        Me.SplitContainerDisplay.Panel1MinSize = SMALL_DISTANCE
        '
        'SplitContainerDisplay.Panel2
        '
        Me.SplitContainerDisplay.Panel2.Controls.Add(Me.kryptonGroupMain)
        Me.SplitContainerDisplay.Panel2MinSize = SMALL_DISTANCE
        Me.SplitContainerDisplay.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerDisplay.Size = New System.Drawing.Size(1027, 328)
        Me.SplitContainerDisplay.SplitterDistance = 643
        Me.SplitContainerDisplay.TabIndex = 1
        '
        'picHelpPagine
        '
        Me.picHelpPagine.BackColor = System.Drawing.Color.Transparent
        Me.picHelpPagine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picHelpPagine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHelpPagine.Image = My.Resources.Resources.Info16
        Me.picHelpPagine.Location = New System.Drawing.Point(0, 0)
        Me.picHelpPagine.Name = "picHelpPagine"
        Me.picHelpPagine.Size = New System.Drawing.Size(16, 16)
        Me.picHelpPagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picHelpPagine.TabIndex = 208
        Me.picHelpPagine.TabStop = False
        Me.ToolTipHelp.SetToolTip(Me.picHelpPagine, "HELP")
        '
        'picPagine
        '
        Me.picPagine.Controls.Add(Me.picLed27)
        Me.picPagine.Controls.Add(Me.picLed26)
        Me.picPagine.Controls.Add(Me.txtFocus)
        Me.picPagine.Controls.Add(Me.picLed25)
        Me.picPagine.Controls.Add(Me.picLed24)
        Me.picPagine.Controls.Add(Me.picLed23)
        Me.picPagine.Controls.Add(Me.picLed22)
        Me.picPagine.Controls.Add(Me.picLed21)
        Me.picPagine.Controls.Add(Me.picLed20)
        Me.picPagine.Controls.Add(Me.picLed19)
        Me.picPagine.Controls.Add(Me.picLed18)
        Me.picPagine.Controls.Add(Me.picLed17)
        Me.picPagine.Controls.Add(Me.picLed16)
        Me.picPagine.Controls.Add(Me.DisplayPagine)
        Me.picPagine.Controls.Add(Me.picLedC)
        Me.picPagine.Controls.Add(Me.picPagineGraph)
        Me.picPagine.Controls.Add(Me.picLedE)
        Me.picPagine.Controls.Add(Me.picLed0)
        Me.picPagine.Controls.Add(Me.picLed4)
        Me.picPagine.Controls.Add(Me.picLed5)
        Me.picPagine.Controls.Add(Me.picLed2)
        Me.picPagine.Controls.Add(Me.picLed6)
        Me.picPagine.Controls.Add(Me.picLed1)
        Me.picPagine.Controls.Add(Me.picLed3)
        Me.picPagine.Controls.Add(Me.picLed15)
        Me.picPagine.Controls.Add(Me.picLed7)
        Me.picPagine.Controls.Add(Me.picLed14)
        Me.picPagine.Controls.Add(Me.picLed8)
        Me.picPagine.Controls.Add(Me.picLed13)
        Me.picPagine.Controls.Add(Me.picLed9)
        Me.picPagine.Controls.Add(Me.picLed12)
        Me.picPagine.Controls.Add(Me.picLed10)
        Me.picPagine.Controls.Add(Me.picLed11)
        Me.picPagine.Controls.Add(Me.lblMoveKey)
        Me.picPagine.Location = New System.Drawing.Point(15, DISTANCE)
        Me.picPagine.Margin = New System.Windows.Forms.Padding(0)
        Me.picPagine.Name = "picPagine"
        Me.picPagine.Size = New System.Drawing.Size(434, 213)
        Me.picPagine.TabIndex = 213
        '
        'picLed27
        '
        Me.picLed27.BackColor = System.Drawing.Color.Transparent
        Me.picLed27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed27.Location = New System.Drawing.Point(327, 133)
        Me.picLed27.Name = "picLed27"
        Me.picLed27.Size = New System.Drawing.Size(13, 13)
        Me.picLed27.TabIndex = 224
        Me.picLed27.TabStop = False
        Me.picLed27.Tag = "15"
        Me.picLed27.Visible = False
        '
        'picLed26
        '
        Me.picLed26.BackColor = System.Drawing.Color.Transparent
        Me.picLed26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed26.Location = New System.Drawing.Point(305, 133)
        Me.picLed26.Name = "picLed26"
        Me.picLed26.Size = New System.Drawing.Size(13, 13)
        Me.picLed26.TabIndex = 223
        Me.picLed26.TabStop = False
        Me.picLed26.Tag = "14"
        Me.picLed26.Visible = False
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(0, -100)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(51, ALTEZZA_BAR)
        Me.txtFocus.TabIndex = 1
        '
        'picLed25
        '
        Me.picLed25.BackColor = System.Drawing.Color.Transparent
        Me.picLed25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed25.Location = New System.Drawing.Point(283, 133)
        Me.picLed25.Name = "picLed25"
        Me.picLed25.Size = New System.Drawing.Size(13, 13)
        Me.picLed25.TabIndex = 222
        Me.picLed25.TabStop = False
        Me.picLed25.Tag = "13"
        Me.picLed25.Visible = False
        '
        'picLed24
        '
        Me.picLed24.BackColor = System.Drawing.Color.Transparent
        Me.picLed24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed24.Location = New System.Drawing.Point(261, 133)
        Me.picLed24.Name = "picLed24"
        Me.picLed24.Size = New System.Drawing.Size(13, 13)
        Me.picLed24.TabIndex = 221
        Me.picLed24.TabStop = False
        Me.picLed24.Tag = "12"
        Me.picLed24.Visible = False
        '
        'picLed23
        '
        Me.picLed23.BackColor = System.Drawing.Color.Transparent
        Me.picLed23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed23.Location = New System.Drawing.Point(327, 114)
        Me.picLed23.Name = "picLed23"
        Me.picLed23.Size = New System.Drawing.Size(13, 13)
        Me.picLed23.TabIndex = 220
        Me.picLed23.TabStop = False
        Me.picLed23.Tag = "15"
        Me.picLed23.Visible = False
        '
        'picLed22
        '
        Me.picLed22.BackColor = System.Drawing.Color.Transparent
        Me.picLed22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed22.Location = New System.Drawing.Point(305, 114)
        Me.picLed22.Name = "picLed22"
        Me.picLed22.Size = New System.Drawing.Size(13, 13)
        Me.picLed22.TabIndex = 219
        Me.picLed22.TabStop = False
        Me.picLed22.Tag = "14"
        Me.picLed22.Visible = False
        '
        'picLed21
        '
        Me.picLed21.BackColor = System.Drawing.Color.Transparent
        Me.picLed21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed21.Location = New System.Drawing.Point(283, 114)
        Me.picLed21.Name = "picLed21"
        Me.picLed21.Size = New System.Drawing.Size(13, 13)
        Me.picLed21.TabIndex = 218
        Me.picLed21.TabStop = False
        Me.picLed21.Tag = "13"
        Me.picLed21.Visible = False
        '
        'picLed20
        '
        Me.picLed20.BackColor = System.Drawing.Color.Transparent
        Me.picLed20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed20.Location = New System.Drawing.Point(261, 114)
        Me.picLed20.Name = "picLed20"
        Me.picLed20.Size = New System.Drawing.Size(13, 13)
        Me.picLed20.TabIndex = 217
        Me.picLed20.TabStop = False
        Me.picLed20.Tag = "12"
        Me.picLed20.Visible = False
        '
        'picLed19
        '
        Me.picLed19.BackColor = System.Drawing.Color.Transparent
        Me.picLed19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed19.Location = New System.Drawing.Point(327, 94)
        Me.picLed19.Name = "picLed19"
        Me.picLed19.Size = New System.Drawing.Size(13, 13)
        Me.picLed19.TabIndex = 216
        Me.picLed19.TabStop = False
        Me.picLed19.Tag = "15"
        Me.picLed19.Visible = False
        '
        'picLed18
        '
        Me.picLed18.BackColor = System.Drawing.Color.Transparent
        Me.picLed18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed18.Location = New System.Drawing.Point(305, 94)
        Me.picLed18.Name = "picLed18"
        Me.picLed18.Size = New System.Drawing.Size(13, 13)
        Me.picLed18.TabIndex = 215
        Me.picLed18.TabStop = False
        Me.picLed18.Tag = "14"
        Me.picLed18.Visible = False
        '
        'picLed17
        '
        Me.picLed17.BackColor = System.Drawing.Color.Transparent
        Me.picLed17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed17.Location = New System.Drawing.Point(283, 94)
        Me.picLed17.Name = "picLed17"
        Me.picLed17.Size = New System.Drawing.Size(13, 13)
        Me.picLed17.TabIndex = 214
        Me.picLed17.TabStop = False
        Me.picLed17.Tag = "13"
        Me.picLed17.Visible = False
        '
        'picLed16
        '
        Me.picLed16.BackColor = System.Drawing.Color.Transparent
        Me.picLed16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed16.Location = New System.Drawing.Point(261, 94)
        Me.picLed16.Name = "picLed16"
        Me.picLed16.Size = New System.Drawing.Size(13, 13)
        Me.picLed16.TabIndex = 213
        Me.picLed16.TabStop = False
        Me.picLed16.Tag = "12"
        Me.picLed16.Visible = False
        '
        'DisplayPagine
        '
        Me.DisplayPagine.AllowDrop = True
        Me.DisplayPagine.BackColor = System.Drawing.Color.PaleGreen
        Me.DisplayPagine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DisplayPagine.Controls.Add(Me.lblCursorePagine)
        Me.DisplayPagine.Location = New System.Drawing.Point(12, 15)
        Me.DisplayPagine.Name = "DisplayPagine"
        Me.DisplayPagine.Size = New System.Drawing.Size(221, 57)
        Me.DisplayPagine.TabIndex = 207
        Me.DisplayPagine.Visible = False
        '
        'lblCursorePagine
        '
        Me.lblCursorePagine.BackColor = System.Drawing.Color.Yellow
        Me.lblCursorePagine.Location = New System.Drawing.Point(0, 0)
        Me.lblCursorePagine.Name = "lblCursorePagine"
        Me.lblCursorePagine.Size = New System.Drawing.Size(ALTEZZA_BAR, 29)
        Me.lblCursorePagine.TabIndex = 0
        Me.lblCursorePagine.Visible = False
        '
        'picLedC
        '
        Me.picLedC.BackColor = System.Drawing.Color.Transparent
        Me.picLedC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLedC.Location = New System.Drawing.Point(283, 152)
        Me.picLedC.Name = "picLedC"
        Me.picLedC.Size = New System.Drawing.Size(13, 13)
        Me.picLedC.TabIndex = 212
        Me.picLedC.TabStop = False
        Me.picLedC.Tag = "13"
        Me.picLedC.Visible = False
        '
        'picPagineGraph
        '
        Me.picPagineGraph.BackColor = System.Drawing.Color.AliceBlue
        Me.picPagineGraph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPagineGraph.Location = New System.Drawing.Point(12, 114)
        Me.picPagineGraph.Name = "picPagineGraph"
        Me.picPagineGraph.Size = New System.Drawing.Size(131, 85)
        Me.picPagineGraph.TabIndex = 209
        Me.picPagineGraph.TabStop = False
        Me.picPagineGraph.Visible = False
        '
        'picLedE
        '
        Me.picLedE.BackColor = System.Drawing.Color.Transparent
        Me.picLedE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLedE.Location = New System.Drawing.Point(261, 152)
        Me.picLedE.Name = "picLedE"
        Me.picLedE.Size = New System.Drawing.Size(13, 13)
        Me.picLedE.TabIndex = 211
        Me.picLedE.TabStop = False
        Me.picLedE.Tag = "12"
        Me.picLedE.Visible = False
        '
        'picLed0
        '
        Me.picLed0.BackColor = System.Drawing.Color.Transparent
        Me.picLed0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed0.Location = New System.Drawing.Point(261, 15)
        Me.picLed0.Name = "picLed0"
        Me.picLed0.Size = New System.Drawing.Size(13, 13)
        Me.picLed0.TabIndex = 190
        Me.picLed0.TabStop = False
        Me.picLed0.Tag = "0"
        Me.picLed0.Visible = False
        '
        'picLed4
        '
        Me.picLed4.BackColor = System.Drawing.Color.Transparent
        Me.picLed4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed4.Location = New System.Drawing.Point(261, 37)
        Me.picLed4.Name = "picLed4"
        Me.picLed4.Size = New System.Drawing.Size(13, 13)
        Me.picLed4.TabIndex = 194
        Me.picLed4.TabStop = False
        Me.picLed4.Tag = "4"
        Me.picLed4.Visible = False
        '
        'picLed5
        '
        Me.picLed5.BackColor = System.Drawing.Color.Transparent
        Me.picLed5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed5.Location = New System.Drawing.Point(283, 37)
        Me.picLed5.Name = "picLed5"
        Me.picLed5.Size = New System.Drawing.Size(13, 13)
        Me.picLed5.TabIndex = 195
        Me.picLed5.TabStop = False
        Me.picLed5.Tag = "5"
        Me.picLed5.Visible = False
        '
        'picLed2
        '
        Me.picLed2.BackColor = System.Drawing.Color.Transparent
        Me.picLed2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed2.Location = New System.Drawing.Point(305, 15)
        Me.picLed2.Name = "picLed2"
        Me.picLed2.Size = New System.Drawing.Size(13, 13)
        Me.picLed2.TabIndex = 192
        Me.picLed2.TabStop = False
        Me.picLed2.Tag = "2"
        Me.picLed2.Visible = False
        '
        'picLed6
        '
        Me.picLed6.BackColor = System.Drawing.Color.Transparent
        Me.picLed6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed6.Location = New System.Drawing.Point(305, 37)
        Me.picLed6.Name = "picLed6"
        Me.picLed6.Size = New System.Drawing.Size(13, 13)
        Me.picLed6.TabIndex = 196
        Me.picLed6.TabStop = False
        Me.picLed6.Tag = "6"
        Me.picLed6.Visible = False
        '
        'picLed1
        '
        Me.picLed1.BackColor = System.Drawing.Color.Transparent
        Me.picLed1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed1.Location = New System.Drawing.Point(283, 15)
        Me.picLed1.Name = "picLed1"
        Me.picLed1.Size = New System.Drawing.Size(13, 13)
        Me.picLed1.TabIndex = 191
        Me.picLed1.TabStop = False
        Me.picLed1.Tag = "1"
        Me.picLed1.Visible = False
        '
        'picLed3
        '
        Me.picLed3.BackColor = System.Drawing.Color.Transparent
        Me.picLed3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed3.Location = New System.Drawing.Point(327, 15)
        Me.picLed3.Name = "picLed3"
        Me.picLed3.Size = New System.Drawing.Size(13, 13)
        Me.picLed3.TabIndex = 193
        Me.picLed3.TabStop = False
        Me.picLed3.Tag = "3"
        Me.picLed3.Visible = False
        '
        'picLed15
        '
        Me.picLed15.BackColor = System.Drawing.Color.Transparent
        Me.picLed15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed15.Location = New System.Drawing.Point(327, 75)
        Me.picLed15.Name = "picLed15"
        Me.picLed15.Size = New System.Drawing.Size(13, 13)
        Me.picLed15.TabIndex = 205
        Me.picLed15.TabStop = False
        Me.picLed15.Tag = "15"
        Me.picLed15.Visible = False
        '
        'picLed7
        '
        Me.picLed7.BackColor = System.Drawing.Color.Transparent
        Me.picLed7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed7.Location = New System.Drawing.Point(327, 37)
        Me.picLed7.Name = "picLed7"
        Me.picLed7.Size = New System.Drawing.Size(13, 13)
        Me.picLed7.TabIndex = 197
        Me.picLed7.TabStop = False
        Me.picLed7.Tag = "7"
        Me.picLed7.Visible = False
        '
        'picLed14
        '
        Me.picLed14.BackColor = System.Drawing.Color.Transparent
        Me.picLed14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed14.Location = New System.Drawing.Point(305, 75)
        Me.picLed14.Name = "picLed14"
        Me.picLed14.Size = New System.Drawing.Size(13, 13)
        Me.picLed14.TabIndex = 204
        Me.picLed14.TabStop = False
        Me.picLed14.Tag = "14"
        Me.picLed14.Visible = False
        '
        'picLed8
        '
        Me.picLed8.BackColor = System.Drawing.Color.Transparent
        Me.picLed8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed8.Location = New System.Drawing.Point(261, 56)
        Me.picLed8.Name = "picLed8"
        Me.picLed8.Size = New System.Drawing.Size(13, 13)
        Me.picLed8.TabIndex = 198
        Me.picLed8.TabStop = False
        Me.picLed8.Tag = "8"
        Me.picLed8.Visible = False
        '
        'picLed13
        '
        Me.picLed13.BackColor = System.Drawing.Color.Transparent
        Me.picLed13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed13.Location = New System.Drawing.Point(283, 75)
        Me.picLed13.Name = "picLed13"
        Me.picLed13.Size = New System.Drawing.Size(13, 13)
        Me.picLed13.TabIndex = 203
        Me.picLed13.TabStop = False
        Me.picLed13.Tag = "13"
        Me.picLed13.Visible = False
        '
        'picLed9
        '
        Me.picLed9.BackColor = System.Drawing.Color.Transparent
        Me.picLed9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed9.Location = New System.Drawing.Point(283, 56)
        Me.picLed9.Name = "picLed9"
        Me.picLed9.Size = New System.Drawing.Size(13, 13)
        Me.picLed9.TabIndex = 199
        Me.picLed9.TabStop = False
        Me.picLed9.Tag = "9"
        Me.picLed9.Visible = False
        '
        'picLed12
        '
        Me.picLed12.BackColor = System.Drawing.Color.Transparent
        Me.picLed12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed12.Location = New System.Drawing.Point(261, 75)
        Me.picLed12.Name = "picLed12"
        Me.picLed12.Size = New System.Drawing.Size(13, 13)
        Me.picLed12.TabIndex = 202
        Me.picLed12.TabStop = False
        Me.picLed12.Tag = "12"
        Me.picLed12.Visible = False
        '
        'picLed10
        '
        Me.picLed10.BackColor = System.Drawing.Color.Transparent
        Me.picLed10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed10.Location = New System.Drawing.Point(305, 56)
        Me.picLed10.Name = "picLed10"
        Me.picLed10.Size = New System.Drawing.Size(13, 13)
        Me.picLed10.TabIndex = 200
        Me.picLed10.TabStop = False
        Me.picLed10.Tag = "10"
        Me.picLed10.Visible = False
        '
        'picLed11
        '
        Me.picLed11.BackColor = System.Drawing.Color.Transparent
        Me.picLed11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLed11.Location = New System.Drawing.Point(327, 56)
        Me.picLed11.Name = "picLed11"
        Me.picLed11.Size = New System.Drawing.Size(13, 13)
        Me.picLed11.TabIndex = 201
        Me.picLed11.TabStop = False
        Me.picLed11.Tag = "11"
        Me.picLed11.Visible = False
        '
        'lblMoveKey
        '
        Me.lblMoveKey.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblMoveKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoveKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMoveKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveKey.ForeColor = System.Drawing.Color.Black
        Me.lblMoveKey.Image = CType(resources.GetObject("lblMoveKey.Image"), System.Drawing.Image)
        Me.lblMoveKey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMoveKey.Location = New System.Drawing.Point(12, 75)
        Me.lblMoveKey.Name = "lblMoveKey"
        Me.lblMoveKey.Size = New System.Drawing.Size(92, 36)
        Me.lblMoveKey.TabIndex = 2
        Me.lblMoveKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMoveKey.Visible = False
        '
        'StatusStripPagine
        '
        Me.StatusStripPagine.AutoSize = False
        Me.StatusStripPagine.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStripPagine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblPagina, Me.ToolStripStatusLabel13, Me.lblRow, Me.ToolStripStatusLabel15, Me.lblCol, Me.ToolStripStatusLabel17, Me.lblRisoluzione, Me.ToolStripStatusLabel21, Me.lblGriglia})
        Me.StatusStripPagine.Location = New System.Drawing.Point(0, 286)
        Me.StatusStripPagine.Name = "StatusStripPagine"
        Me.StatusStripPagine.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStripPagine.Size = New System.Drawing.Size(623, 22)
        Me.StatusStripPagine.TabIndex = 6
        Me.StatusStripPagine.Text = "statusStrip1"
        '
        'lblPagina
        '
        Me.lblPagina.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagina.Image = CType(resources.GetObject("lblPagina.Image"), System.Drawing.Image)
        Me.lblPagina.Name = "lblPagina"
        Me.lblPagina.Size = New System.Drawing.Size(198, 17)
        Me.lblPagina.Text = "Pagina: 000 - Totale: 000"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(SMALL_DISTANCE, 17)
        Me.ToolStripStatusLabel13.Text = "|"
        '
        'lblRow
        '
        Me.lblRow.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow.Image = CType(resources.GetObject("lblRow.Image"), System.Drawing.Image)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(51, 17)
        Me.lblRow.Text = "X: 0"
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(SMALL_DISTANCE, 17)
        Me.ToolStripStatusLabel15.Text = "|"
        '
        'lblCol
        '
        Me.lblCol.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol.Image = CType(resources.GetObject("lblCol.Image"), System.Drawing.Image)
        Me.lblCol.Name = "lblCol"
        Me.lblCol.Size = New System.Drawing.Size(58, 17)
        Me.lblCol.Text = "Y : 0"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(SMALL_DISTANCE, 17)
        Me.ToolStripStatusLabel17.Text = "|"
        '
        'lblRisoluzione
        '
        Me.lblRisoluzione.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRisoluzione.Image = CType(resources.GetObject("lblRisoluzione.Image"), System.Drawing.Image)
        Me.lblRisoluzione.Name = "lblRisoluzione"
        Me.lblRisoluzione.Size = New System.Drawing.Size(128, 17)
        Me.lblRisoluzione.Text = "W: 320 - H: 240"
        '
        'ToolStripStatusLabel21
        '
        Me.ToolStripStatusLabel21.Name = "ToolStripStatusLabel21"
        Me.ToolStripStatusLabel21.Size = New System.Drawing.Size(SMALL_DISTANCE, 17)
        Me.ToolStripStatusLabel21.Text = "|"
        '
        'lblGriglia
        '
        Me.lblGriglia.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGriglia.Image = CType(resources.GetObject("lblGriglia.Image"), System.Drawing.Image)
        Me.lblGriglia.Name = "lblGriglia"
        Me.lblGriglia.Size = New System.Drawing.Size(107, 17)
        Me.lblGriglia.Text = "Griglia: 6x8"
        '
        'VScrollPagine
        '
        Me.VScrollPagine.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollPagine.Location = New System.Drawing.Point(623, 0)
        Me.VScrollPagine.Name = "VScrollPagine"
        Me.VScrollPagine.Size = New System.Drawing.Size(ALTEZZA_BAR, 308)
        Me.VScrollPagine.TabIndex = 0
        '
        'HScrollPagine
        '
        Me.HScrollPagine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollPagine.Location = New System.Drawing.Point(0, 308)
        Me.HScrollPagine.Name = "HScrollPagine"
        Me.HScrollPagine.Size = New System.Drawing.Size(643, ALTEZZA_BAR)
        Me.HScrollPagine.TabIndex = 210
        '
        'kryptonGroupMain
        '
        Me.kryptonGroupMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kryptonGroupMain.Location = New System.Drawing.Point(0, 0)
        Me.kryptonGroupMain.Name = "kryptonGroupMain"
        '
        'kryptonGroupMain.Panel
        '
        Me.kryptonGroupMain.Panel.Controls.Add(Me.CheckButtonPLC)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.kryptonBorderEdge5)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.HeaderDisplay)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.kryptonBorderEdge4)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.CheckButtonVar)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.kryptonBorderEdge3)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.CheckButtonMacro)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.kryptonBorderEdge2)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.CheckButtonLink)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.kryptonBorderEdge1)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.lwVariabili)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.lwMacro)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.SplitContainerPLC)
        Me.kryptonGroupMain.Panel.Controls.Add(Me.dgvLinkPagina)
        Me.kryptonGroupMain.Size = New System.Drawing.Size(379, 328)
        Me.kryptonGroupMain.TabIndex = 1
        '
        'CheckButtonPLC
        '
        Me.CheckButtonPLC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckButtonPLC.Location = New System.Drawing.Point(0, 222)
        Me.CheckButtonPLC.Name = "CheckButtonPLC"
        Me.CheckButtonPLC.Size = New System.Drawing.Size(377, 25)
        Me.CheckButtonPLC.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.CheckButtonPLC.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonPLC.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonPLC.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.CheckButtonPLC.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonPLC.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonPLC.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonPLC.TabIndex = 0
        Me.CheckButtonPLC.Values.Image = CType(resources.GetObject("CheckButtonPLC.Values.Image"), System.Drawing.Image)
        Me.CheckButtonPLC.Values.Text = "Lista Istruzioni"
        '
        'kryptonBorderEdge5
        '
        Me.kryptonBorderEdge5.Dock = System.Windows.Forms.DockStyle.Top
        Me.kryptonBorderEdge5.Location = New System.Drawing.Point(0, 28)
        Me.kryptonBorderEdge5.Name = "kryptonBorderEdge5"
        Me.kryptonBorderEdge5.Size = New System.Drawing.Size(377, 1)
        Me.kryptonBorderEdge5.Text = "kryptonBorderEdge5"
        '
        'HeaderDisplay
        '
        Me.HeaderDisplay.AllowButtonSpecToolTips = True
        Me.HeaderDisplay.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAggiungiVar, Me.btnCancellaVar})
        Me.HeaderDisplay.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderDisplay.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HeaderDisplay.Location = New System.Drawing.Point(0, 0)
        Me.HeaderDisplay.Name = "HeaderDisplay"
        Me.HeaderDisplay.Size = New System.Drawing.Size(377, 28)
        Me.HeaderDisplay.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.HeaderDisplay.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.HeaderDisplay.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.HeaderDisplay.TabIndex = 4
        Me.HeaderDisplay.Values.Description = ""
        Me.HeaderDisplay.Values.Heading = "Finestra Variabili"
        Me.HeaderDisplay.Values.Image = CType(resources.GetObject("HeaderDisplay.Values.Image"), System.Drawing.Image)
        '
        'btnAggiungiVar
        '
        Me.btnAggiungiVar.Image = CType(resources.GetObject("btnAggiungiVar.Image"), System.Drawing.Image)
        Me.btnAggiungiVar.Text = "Aggiungi Variabile"
        Me.btnAggiungiVar.UniqueName = "3148C30B4B424F70F891FAECEE1D9084"
        '
        'btnCancellaVar
        '
        Me.btnCancellaVar.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.btnCancellaVar.Image = CType(resources.GetObject("btnCancellaVar.Image"), System.Drawing.Image)
        Me.btnCancellaVar.Text = "Cancella Variabile"
        Me.btnCancellaVar.UniqueName = "44208DF4FB8B450CF8883311DED4ACE4"
        '
        'kryptonBorderEdge4
        '
        Me.kryptonBorderEdge4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.kryptonBorderEdge4.Location = New System.Drawing.Point(0, 247)
        Me.kryptonBorderEdge4.Name = "kryptonBorderEdge4"
        Me.kryptonBorderEdge4.Size = New System.Drawing.Size(377, 1)
        Me.kryptonBorderEdge4.Text = "kryptonBorderEdge4"
        '
        'CheckButtonVar
        '
        Me.CheckButtonVar.Checked = True
        Me.CheckButtonVar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckButtonVar.Location = New System.Drawing.Point(0, 248)
        Me.CheckButtonVar.Name = "CheckButtonVar"
        Me.CheckButtonVar.Size = New System.Drawing.Size(377, 25)
        Me.CheckButtonVar.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.CheckButtonVar.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonVar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonVar.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.CheckButtonVar.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonVar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonVar.TabIndex = 1
        Me.CheckButtonVar.Values.Image = CType(resources.GetObject("CheckButtonVar.Values.Image"), System.Drawing.Image)
        Me.CheckButtonVar.Values.Text = "Finestra Variabili"
        '
        'kryptonBorderEdge3
        '
        Me.kryptonBorderEdge3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.kryptonBorderEdge3.Location = New System.Drawing.Point(0, 273)
        Me.kryptonBorderEdge3.Name = "kryptonBorderEdge3"
        Me.kryptonBorderEdge3.Size = New System.Drawing.Size(377, 1)
        Me.kryptonBorderEdge3.Text = "kryptonBorderEdge3"
        '
        'CheckButtonMacro
        '
        Me.CheckButtonMacro.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckButtonMacro.Location = New System.Drawing.Point(0, 274)
        Me.CheckButtonMacro.Name = "CheckButtonMacro"
        Me.CheckButtonMacro.Size = New System.Drawing.Size(377, 25)
        Me.CheckButtonMacro.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.CheckButtonMacro.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonMacro.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonMacro.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.CheckButtonMacro.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonMacro.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonMacro.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonMacro.TabIndex = 2
        Me.CheckButtonMacro.Values.Image = CType(resources.GetObject("CheckButtonMacro.Values.Image"), System.Drawing.Image)
        Me.CheckButtonMacro.Values.Text = "Macro Pulsanti"
        '
        'kryptonBorderEdge2
        '
        Me.kryptonBorderEdge2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.kryptonBorderEdge2.Location = New System.Drawing.Point(0, 299)
        Me.kryptonBorderEdge2.Name = "kryptonBorderEdge2"
        Me.kryptonBorderEdge2.Size = New System.Drawing.Size(377, 1)
        Me.kryptonBorderEdge2.Text = "kryptonBorderEdge2"
        '
        'CheckButtonLink
        '
        Me.CheckButtonLink.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckButtonLink.Location = New System.Drawing.Point(0, 300)
        Me.CheckButtonLink.Name = "CheckButtonLink"
        Me.CheckButtonLink.Size = New System.Drawing.Size(377, 25)
        Me.CheckButtonLink.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.CheckButtonLink.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonLink.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonLink.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.CheckButtonLink.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonLink.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonLink.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.CheckButtonLink.TabIndex = 3
        Me.CheckButtonLink.Values.Image = CType(resources.GetObject("CheckButtonLink.Values.Image"), System.Drawing.Image)
        Me.CheckButtonLink.Values.Text = "Link di Pagina"
        '
        'kryptonBorderEdge1
        '
        Me.kryptonBorderEdge1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.kryptonBorderEdge1.Location = New System.Drawing.Point(0, 325)
        Me.kryptonBorderEdge1.Name = "kryptonBorderEdge1"
        Me.kryptonBorderEdge1.Size = New System.Drawing.Size(377, 1)
        Me.kryptonBorderEdge1.Text = "kryptonBorderEdge1"
        '
        'lwVariabili
        '
        Me.lwVariabili.BackColor = System.Drawing.Color.Silver
        Me.lwVariabili.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHeaderId, Me.ColHeaderName, Me.ColHeaderIndirizzo, Me.ColHeaderTipo, Me.ColHeaderSimbolico, Me.ColHeaderDimensione, Me.ColHeaderVarEsterna, Me.ColHeaderMin, Me.ColHeaderMax})
        Me.lwVariabili.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lwVariabili.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwVariabili.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lwVariabili.ForeColor = System.Drawing.Color.Black
        Me.lwVariabili.FullRowSelect = True
        Me.lwVariabili.GridLines = True
        Me.lwVariabili.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwVariabili.HideSelection = False
        Me.lwVariabili.HoverSelection = True
        Me.lwVariabili.Location = New System.Drawing.Point(0, 0)
        Me.lwVariabili.MultiSelect = False
        Me.lwVariabili.Name = "lwVariabili"
        Me.lwVariabili.Size = New System.Drawing.Size(377, 326)
        Me.lwVariabili.TabIndex = 167
        Me.lwVariabili.UseCompatibleStateImageBehavior = False
        Me.lwVariabili.View = System.Windows.Forms.View.Details
        '
        'ColHeaderId
        '
        Me.ColHeaderId.Text = "Id"
        Me.ColHeaderId.Width = 30
        '
        'ColHeaderName
        '
        Me.ColHeaderName.Text = "Nome Variabile"
        Me.ColHeaderName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderName.Width = 85
        '
        'ColHeaderIndirizzo
        '
        Me.ColHeaderIndirizzo.Text = "Indirizzo"
        Me.ColHeaderIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderIndirizzo.Width = 90
        '
        'ColHeaderTipo
        '
        Me.ColHeaderTipo.Text = "Tipo Variabile"
        Me.ColHeaderTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderTipo.Width = 90
        '
        'ColHeaderSimbolico
        '
        Me.ColHeaderSimbolico.Text = "Simbolico"
        Me.ColHeaderSimbolico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderSimbolico.Width = 90
        '
        'ColHeaderDimensione
        '
        Me.ColHeaderDimensione.Text = "Dimensione"
        Me.ColHeaderDimensione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDimensione.Width = 90
        '
        'ColHeaderVarEsterna
        '
        Me.ColHeaderVarEsterna.Text = "Variabile Esterna"
        Me.ColHeaderVarEsterna.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderVarEsterna.Width = 120
        '
        'ColHeaderMin
        '
        Me.ColHeaderMin.Text = "Minimo"
        Me.ColHeaderMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColHeaderMax
        '
        Me.ColHeaderMax.Text = "Massimo"
        Me.ColHeaderMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lwMacro
        '
        Me.lwMacro.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.lwMacro.BackColor = System.Drawing.Color.Silver
        Me.lwMacro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHeaderIdKey, Me.ColHeaderMacroP, Me.ColHeaderMacPVal0, Me.ColHeaderMacPVal1, Me.ColHeaderMacroR, Me.ColHeaderMacRVal0, Me.ColHeaderMacRVal1, Me.ColHeaderLed})
        Me.lwMacro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lwMacro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwMacro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lwMacro.ForeColor = System.Drawing.Color.Black
        Me.lwMacro.FullRowSelect = True
        Me.lwMacro.GridLines = True
        Me.lwMacro.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwMacro.Location = New System.Drawing.Point(0, 0)
        Me.lwMacro.MultiSelect = False
        Me.lwMacro.Name = "lwMacro"
        Me.lwMacro.Size = New System.Drawing.Size(377, 326)
        Me.lwMacro.TabIndex = 170
        Me.lwMacro.UseCompatibleStateImageBehavior = False
        Me.lwMacro.View = System.Windows.Forms.View.Details
        '
        'ColHeaderIdKey
        '
        Me.ColHeaderIdKey.Text = "Id"
        '
        'ColHeaderMacroP
        '
        Me.ColHeaderMacroP.Text = "Macro P."
        Me.ColHeaderMacroP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderMacroP.Width = 80
        '
        'ColHeaderMacPVal0
        '
        Me.ColHeaderMacPVal0.Text = "Par.0 P"
        Me.ColHeaderMacPVal0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColHeaderMacPVal1
        '
        Me.ColHeaderMacPVal1.Text = "Par.1 P"
        Me.ColHeaderMacPVal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColHeaderMacroR
        '
        Me.ColHeaderMacroR.Text = "Macro R."
        Me.ColHeaderMacroR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    End Sub


End Class
