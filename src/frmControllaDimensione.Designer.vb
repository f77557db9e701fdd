<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControllaDimensione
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControllaDimensione))
        Me.PanelDimensioni = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.pbAlertPagine = New System.Windows.Forms.PictureBox()
        Me.lblPercPagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbAlertProgramma = New System.Windows.Forms.PictureBox()
        Me.lblDimPagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.lblPagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPercProgramma = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDimProgramma = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblProgramma = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PBarProgramma = New System.Windows.Forms.ProgressBar()
        Me.PBarPagine = New System.Windows.Forms.ProgressBar()
        Me.btnChiudi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelDimensioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDimensioni.SuspendLayout()
        CType(Me.pbAlertPagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAlertProgramma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelDimensioni
        '
        Me.PanelDimensioni.Controls.Add(Me.pbAlertPagine)
        Me.PanelDimensioni.Controls.Add(Me.lblPercPagine)
        Me.PanelDimensioni.Controls.Add(Me.pbAlertProgramma)
        Me.PanelDimensioni.Controls.Add(Me.lblDimPagine)
        Me.PanelDimensioni.Controls.Add(Me.picSfondo)
        Me.PanelDimensioni.Controls.Add(Me.lblPagine)
        Me.PanelDimensioni.Controls.Add(Me.lblPercProgramma)
        Me.PanelDimensioni.Controls.Add(Me.lblDimProgramma)
        Me.PanelDimensioni.Controls.Add(Me.lblProgramma)
        Me.PanelDimensioni.Controls.Add(Me.PBarProgramma)
        Me.PanelDimensioni.Controls.Add(Me.PBarPagine)
        Me.PanelDimensioni.Controls.Add(Me.btnChiudi)
        Me.PanelDimensioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDimensioni.Location = New System.Drawing.Point(0, 0)
        Me.PanelDimensioni.Name = "PanelDimensioni"
        Me.PanelDimensioni.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelStandard
        Me.PanelDimensioni.Size = New System.Drawing.Size(720, 221)
        Me.PanelDimensioni.TabIndex = 0
        '
        'pbAlertPagine
        '
        Me.pbAlertPagine.BackColor = System.Drawing.Color.Transparent
        Me.pbAlertPagine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbAlertPagine.Image = CType(resources.GetObject("pbAlertPagine.Image"), System.Drawing.Image)
        Me.pbAlertPagine.Location = New System.Drawing.Point(406, 106)
        Me.pbAlertPagine.Name = "pbAlertPagine"
        Me.pbAlertPagine.Size = New System.Drawing.Size(63, 40)
        Me.pbAlertPagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbAlertPagine.TabIndex = 76
        Me.pbAlertPagine.TabStop = False
        Me.pbAlertPagine.Visible = False
        '
        'lblPercPagine
        '
        Me.lblPercPagine.AutoSize = False
        Me.lblPercPagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlwaysNormal
        Me.lblPercPagine.Location = New System.Drawing.Point(475, 146)
        Me.lblPercPagine.Name = "lblPercPagine"
        Me.lblPercPagine.Size = New System.Drawing.Size(86, 37)
        Me.lblPercPagine.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPercPagine.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPercPagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPercPagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPercPagine.TabIndex = 7
        Me.lblPercPagine.Values.Image = CType(resources.GetObject("lblPercPagine.Values.Image"), System.Drawing.Image)
        Me.lblPercPagine.Values.Text = "100 %"
        '
        'pbAlertProgramma
        '
        Me.pbAlertProgramma.BackColor = System.Drawing.Color.Transparent
        Me.pbAlertProgramma.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbAlertProgramma.Image = CType(resources.GetObject("pbAlertProgramma.Image"), System.Drawing.Image)
        Me.pbAlertProgramma.Location = New System.Drawing.Point(406, 12)
        Me.pbAlertProgramma.Name = "pbAlertProgramma"
        Me.pbAlertProgramma.Size = New System.Drawing.Size(63, 40)
        Me.pbAlertProgramma.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbAlertProgramma.TabIndex = 75
        Me.pbAlertProgramma.TabStop = False
        Me.pbAlertProgramma.Visible = False
        '
        'lblDimPagine
        '
        Me.lblDimPagine.AutoSize = False
        Me.lblDimPagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlwaysNormal
        Me.lblDimPagine.Location = New System.Drawing.Point(234, 106)
        Me.lblDimPagine.Name = "lblDimPagine"
        Me.lblDimPagine.Size = New System.Drawing.Size(166, 40)
        Me.lblDimPagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDimPagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimPagine.TabIndex = 5
        Me.lblDimPagine.Values.Text = "0 / 0 Byte"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(577, 12)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(131, 140)
        Me.picSfondo.TabIndex = 74
        Me.picSfondo.TabStop = False
        '
        'lblPagine
        '
        Me.lblPagine.AutoSize = False
        Me.lblPagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlwaysNormal
        Me.lblPagine.Location = New System.Drawing.Point(12, 106)
        Me.lblPagine.Name = "lblPagine"
        Me.lblPagine.Size = New System.Drawing.Size(216, 40)
        Me.lblPagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPagine.TabIndex = 2
        Me.lblPagine.Values.Image = CType(resources.GetObject("lblPagine.Values.Image"), System.Drawing.Image)
        Me.lblPagine.Values.Text = "Dimensione delle Pagine :"
        '
        'lblPercProgramma
        '
        Me.lblPercProgramma.AutoSize = False
        Me.lblPercProgramma.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlwaysNormal
        Me.lblPercProgramma.Location = New System.Drawing.Point(475, 52)
        Me.lblPercProgramma.Name = "lblPercProgramma"
        Me.lblPercProgramma.Size = New System.Drawing.Size(86, 37)
        Me.lblPercProgramma.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPercProgramma.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPercProgramma.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPercProgramma.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPercProgramma.TabIndex = 6
        Me.lblPercProgramma.Values.Image = CType(resources.GetObject("lblPercProgramma.Values.Image"), System.Drawing.Image)
        Me.lblPercProgramma.Values.Text = "100 %"
        '
        'lblDimProgramma
        '
        Me.lblDimProgramma.AutoSize = False
        Me.lblDimProgramma.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlwaysNormal
        Me.lblDimProgramma.Location = New System.Drawing.Point(234, 12)
        Me.lblDimProgramma.Name = "lblDimProgramma"
        Me.lblDimProgramma.Size = New System.Drawing.Size(166, 40)
        Me.lblDimProgramma.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDimProgramma.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimProgramma.TabIndex = 4
        Me.lblDimProgramma.Values.Text = "0 / 0 Byte"
        '
        'lblProgramma
        '
        Me.lblProgramma.AutoSize = False
        Me.lblProgramma.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlwaysNormal
        Me.lblProgramma.Location = New System.Drawing.Point(12, 12)
        Me.lblProgramma.Name = "lblProgramma"
        Me.lblProgramma.Size = New System.Drawing.Size(216, 40)
        Me.lblProgramma.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblProgramma.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblProgramma.TabIndex = 0
        Me.lblProgramma.Values.Image = CType(resources.GetObject("lblProgramma.Values.Image"), System.Drawing.Image)
        Me.lblProgramma.Values.Text = "Dimensione del Programma :"
        '
        'PBarProgramma
        '
        Me.PBarProgramma.Location = New System.Drawing.Point(12, 52)
        Me.PBarProgramma.Name = "PBarProgramma"
        Me.PBarProgramma.Size = New System.Drawing.Size(457, 37)
        Me.PBarProgramma.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBarProgramma.TabIndex = 1
        '
        'PBarPagine
        '
        Me.PBarPagine.Location = New System.Drawing.Point(12, 146)
        Me.PBarPagine.Name = "PBarPagine"
        Me.PBarPagine.Size = New System.Drawing.Size(457, 37)
        Me.PBarPagine.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBarPagine.TabIndex = 3
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(614, 165)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(94, 44)
        Me.btnChiudi.TabIndex = 8
        Me.btnChiudi.Values.Image = CType(resources.GetObject("btnChiudi.Values.Image"), System.Drawing.Image)
        Me.btnChiudi.Values.Text = "Chiudi"
        '
        'frmControllaDimensione
        '
        Me.AcceptButton = Me.btnChiudi
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(720, 221)
        Me.Controls.Add(Me.PanelDimensioni)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmControllaDimensione"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controlla Dimensioni"
        CType(Me.PanelDimensioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDimensioni.ResumeLayout(False)
        CType(Me.pbAlertPagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAlertProgramma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelDimensioni As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PBarProgramma As System.Windows.Forms.ProgressBar
    Friend WithEvents PBarPagine As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPercProgramma As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDimProgramma As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblProgramma As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDimPagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPercPagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pbAlertPagine As System.Windows.Forms.PictureBox
    Friend WithEvents pbAlertProgramma As System.Windows.Forms.PictureBox
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
End Class
