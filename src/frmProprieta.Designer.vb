<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProprieta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProprieta))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtSpessore = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_Uguale_E = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSpessore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAltezzaG = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_Uguale_D = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAltezzaG = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtLarghezzaG = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_Uguale_C = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblLarghezzaG = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAltoG = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_Uguale_B = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAltoG = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSinistraG = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_Uguale_A = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSinistraG = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.txtSpessore)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_E)
        Me.KryptonPanel.Controls.Add(Me.lblSpessore)
        Me.KryptonPanel.Controls.Add(Me.txtAltezzaG)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_D)
        Me.KryptonPanel.Controls.Add(Me.lblAltezzaG)
        Me.KryptonPanel.Controls.Add(Me.txtLarghezzaG)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_C)
        Me.KryptonPanel.Controls.Add(Me.lblLarghezzaG)
        Me.KryptonPanel.Controls.Add(Me.txtAltoG)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_B)
        Me.KryptonPanel.Controls.Add(Me.lblAltoG)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Controls.Add(Me.txtSinistraG)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_A)
        Me.KryptonPanel.Controls.Add(Me.lblSinistraG)
        Me.KryptonPanel.Controls.Add(Me.lblTitolo)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(252, 266)
        Me.KryptonPanel.TabIndex = 0
        '
        'txtSpessore
        '
        Me.txtSpessore.Location = New System.Drawing.Point(166, 162)
        Me.txtSpessore.MaxLength = 4
        Me.txtSpessore.Name = "txtSpessore"
        Me.txtSpessore.Size = New System.Drawing.Size(60, 20)
        Me.txtSpessore.TabIndex = 15
        Me.txtSpessore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Uguale_E
        '
        Me.lbl_Uguale_E.AutoSize = False
        Me.lbl_Uguale_E.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_E.Location = New System.Drawing.Point(142, 160)
        Me.lbl_Uguale_E.Name = "lbl_Uguale_E"
        Me.lbl_Uguale_E.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_E.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_E.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_E.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_E.TabIndex = 14
        Me.lbl_Uguale_E.Values.Text = "= "
        '
        'lblSpessore
        '
        Me.lblSpessore.AutoSize = False
        Me.lblSpessore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSpessore.Location = New System.Drawing.Point(26, 160)
        Me.lblSpessore.Name = "lblSpessore"
        Me.lblSpessore.Size = New System.Drawing.Size(110, 24)
        Me.lblSpessore.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpessore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSpessore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSpessore.TabIndex = 13
        Me.lblSpessore.Values.Text = "Spessore"
        '
        'txtAltezzaG
        '
        Me.txtAltezzaG.Location = New System.Drawing.Point(166, 132)
        Me.txtAltezzaG.MaxLength = 4
        Me.txtAltezzaG.Name = "txtAltezzaG"
        Me.txtAltezzaG.Size = New System.Drawing.Size(60, 20)
        Me.txtAltezzaG.TabIndex = 12
        Me.txtAltezzaG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Uguale_D
        '
        Me.lbl_Uguale_D.AutoSize = False
        Me.lbl_Uguale_D.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_D.Location = New System.Drawing.Point(142, 130)
        Me.lbl_Uguale_D.Name = "lbl_Uguale_D"
        Me.lbl_Uguale_D.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_D.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_D.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_D.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_D.TabIndex = 11
        Me.lbl_Uguale_D.Values.Text = "= "
        '
        'lblAltezzaG
        '
        Me.lblAltezzaG.AutoSize = False
        Me.lblAltezzaG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAltezzaG.Location = New System.Drawing.Point(26, 130)
        Me.lblAltezzaG.Name = "lblAltezzaG"
        Me.lblAltezzaG.Size = New System.Drawing.Size(110, 24)
        Me.lblAltezzaG.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltezzaG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAltezzaG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAltezzaG.TabIndex = 10
        Me.lblAltezzaG.Values.Text = "Altezza"
        '
        'txtLarghezzaG
        '
        Me.txtLarghezzaG.Location = New System.Drawing.Point(166, 102)
        Me.txtLarghezzaG.MaxLength = 4
        Me.txtLarghezzaG.Name = "txtLarghezzaG"
        Me.txtLarghezzaG.Size = New System.Drawing.Size(60, 20)
        Me.txtLarghezzaG.TabIndex = 9
        Me.txtLarghezzaG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Uguale_C
        '
        Me.lbl_Uguale_C.AutoSize = False
        Me.lbl_Uguale_C.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_C.Location = New System.Drawing.Point(142, 100)
        Me.lbl_Uguale_C.Name = "lbl_Uguale_C"
        Me.lbl_Uguale_C.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_C.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_C.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_C.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_C.TabIndex = 8
        Me.lbl_Uguale_C.Values.Text = "= "
        '
        'lblLarghezzaG
        '
        Me.lblLarghezzaG.AutoSize = False
        Me.lblLarghezzaG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLarghezzaG.Location = New System.Drawing.Point(26, 100)
        Me.lblLarghezzaG.Name = "lblLarghezzaG"
        Me.lblLarghezzaG.Size = New System.Drawing.Size(110, 24)
        Me.lblLarghezzaG.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLarghezzaG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLarghezzaG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLarghezzaG.TabIndex = 7
        Me.lblLarghezzaG.Values.Text = "Larghezza"
        '
        'txtAltoG
        '
        Me.txtAltoG.Location = New System.Drawing.Point(166, 72)
        Me.txtAltoG.MaxLength = 4
        Me.txtAltoG.Name = "txtAltoG"
        Me.txtAltoG.Size = New System.Drawing.Size(60, 20)
        Me.txtAltoG.TabIndex = 6
        Me.txtAltoG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Uguale_B
        '
        Me.lbl_Uguale_B.AutoSize = False
        Me.lbl_Uguale_B.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_B.Location = New System.Drawing.Point(142, 70)
        Me.lbl_Uguale_B.Name = "lbl_Uguale_B"
        Me.lbl_Uguale_B.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_B.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_B.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_B.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_B.TabIndex = 5
        Me.lbl_Uguale_B.Values.Text = "= "
        '
        'lblAltoG
        '
        Me.lblAltoG.AutoSize = False
        Me.lblAltoG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAltoG.Location = New System.Drawing.Point(26, 70)
        Me.lblAltoG.Name = "lblAltoG"
        Me.lblAltoG.Size = New System.Drawing.Size(110, 24)
        Me.lblAltoG.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltoG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAltoG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAltoG.TabIndex = 4
        Me.lblAltoG.Values.Text = "Alto"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(134, 210)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(92, 44)
        Me.btnAnnulla.TabIndex = 17
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(26, 210)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 44)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'txtSinistraG
        '
        Me.txtSinistraG.Location = New System.Drawing.Point(166, 42)
        Me.txtSinistraG.MaxLength = 4
        Me.txtSinistraG.Name = "txtSinistraG"
        Me.txtSinistraG.Size = New System.Drawing.Size(60, 20)
        Me.txtSinistraG.TabIndex = 3
        Me.txtSinistraG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Uguale_A
        '
        Me.lbl_Uguale_A.AutoSize = False
        Me.lbl_Uguale_A.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_A.Location = New System.Drawing.Point(142, 40)
        Me.lbl_Uguale_A.Name = "lbl_Uguale_A"
        Me.lbl_Uguale_A.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_A.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_A.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_A.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_A.TabIndex = 2
        Me.lbl_Uguale_A.Values.Text = "= "
        '
        'lblSinistraG
        '
        Me.lblSinistraG.AutoSize = False
        Me.lblSinistraG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSinistraG.Location = New System.Drawing.Point(26, 40)
        Me.lblSinistraG.Name = "lblSinistraG"
        Me.lblSinistraG.Size = New System.Drawing.Size(110, 24)
        Me.lblSinistraG.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSinistraG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSinistraG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSinistraG.TabIndex = 1
        Me.lblSinistraG.Values.Text = "Sinistra"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(252, 27)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Proprietà"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmProprieta
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(252, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProprieta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proprieta"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtSinistraG As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_Uguale_A As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSinistraG As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSpessore As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_Uguale_E As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSpessore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAltezzaG As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_Uguale_D As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAltezzaG As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLarghezzaG As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_Uguale_C As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLarghezzaG As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAltoG As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_Uguale_B As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAltoG As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
