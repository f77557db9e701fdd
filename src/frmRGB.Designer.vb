<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRGB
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
    'Non modificarla nell’editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRGB))
        Me.PanelRGB = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnChiudi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblColore16Bit = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblR = New System.Windows.Forms.Label()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnConverti = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtG = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtR = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.PanelRGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRGB.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelRGB
        '
        Me.PanelRGB.Controls.Add(Me.btnChiudi)
        Me.PanelRGB.Controls.Add(Me.lblColore16Bit)
        Me.PanelRGB.Controls.Add(Me.lblB)
        Me.PanelRGB.Controls.Add(Me.lblG)
        Me.PanelRGB.Controls.Add(Me.lblR)
        Me.PanelRGB.Controls.Add(Me.lblTitolo)
        Me.PanelRGB.Controls.Add(Me.btnConverti)
        Me.PanelRGB.Controls.Add(Me.txtB)
        Me.PanelRGB.Controls.Add(Me.txtG)
        Me.PanelRGB.Controls.Add(Me.txtR)
        Me.PanelRGB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRGB.Location = New System.Drawing.Point(0, 0)
        Me.PanelRGB.Name = "PanelRGB"
        Me.PanelRGB.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PanelRGB.Size = New System.Drawing.Size(392, 178)
        Me.PanelRGB.TabIndex = 0
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(223, 122)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(157, 44)
        Me.btnChiudi.TabIndex = 9
        Me.btnChiudi.Values.Image = CType(resources.GetObject("btnChiudi.Values.Image"), System.Drawing.Image)
        Me.btnChiudi.Values.Text = "Chiudi"
        '
        'lblColore16Bit
        '
        Me.lblColore16Bit.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblColore16Bit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColore16Bit.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColore16Bit.ForeColor = System.Drawing.Color.Black
        Me.lblColore16Bit.Image = CType(resources.GetObject("lblColore16Bit.Image"), System.Drawing.Image)
        Me.lblColore16Bit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblColore16Bit.Location = New System.Drawing.Point(223, 54)
        Me.lblColore16Bit.Name = "lblColore16Bit"
        Me.lblColore16Bit.Size = New System.Drawing.Size(157, 58)
        Me.lblColore16Bit.TabIndex = 8
        Me.lblColore16Bit.Text = "Colore 16 Bit"
        Me.lblColore16Bit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblB
        '
        Me.lblB.BackColor = System.Drawing.Color.Blue
        Me.lblB.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB.ForeColor = System.Drawing.Color.White
        Me.lblB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblB.Location = New System.Drawing.Point(13, 99)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(46, 20)
        Me.lblB.TabIndex = 3
        Me.lblB.Text = "B"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblG
        '
        Me.lblG.BackColor = System.Drawing.Color.Green
        Me.lblG.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG.ForeColor = System.Drawing.Color.White
        Me.lblG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblG.Location = New System.Drawing.Point(13, 73)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(46, 20)
        Me.lblG.TabIndex = 2
        Me.lblG.Text = "G"
        Me.lblG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR
        '
        Me.lblR.BackColor = System.Drawing.Color.Red
        Me.lblR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR.ForeColor = System.Drawing.Color.White
        Me.lblR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR.Location = New System.Drawing.Point(13, 47)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(46, 20)
        Me.lblR.TabIndex = 1
        Me.lblR.Text = "R"
        Me.lblR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(392, 38)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "x"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnConverti
        '
        Me.btnConverti.Location = New System.Drawing.Point(117, 54)
        Me.btnConverti.Name = "btnConverti"
        Me.btnConverti.Size = New System.Drawing.Size(100, 58)
        Me.btnConverti.TabIndex = 7
        Me.btnConverti.Values.Image = CType(resources.GetObject("btnConverti.Values.Image"), System.Drawing.Image)
        Me.btnConverti.Values.Text = "Converti"
        '
        'txtB
        '
        Me.txtB.Location = New System.Drawing.Point(65, 99)
        Me.txtB.MaxLength = 3
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(46, 20)
        Me.txtB.TabIndex = 6
        Me.txtB.Text = "0"
        Me.txtB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtG
        '
        Me.txtG.Location = New System.Drawing.Point(65, 73)
        Me.txtG.MaxLength = 3
        Me.txtG.Name = "txtG"
        Me.txtG.Size = New System.Drawing.Size(46, 20)
        Me.txtG.TabIndex = 5
        Me.txtG.Text = "0"
        Me.txtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtR
        '
        Me.txtR.Location = New System.Drawing.Point(65, 47)
        Me.txtR.MaxLength = 3
        Me.txtR.Name = "txtR"
        Me.txtR.Size = New System.Drawing.Size(46, 20)
        Me.txtR.TabIndex = 4
        Me.txtR.Text = "0"
        Me.txtR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmRGB
        '
        Me.AcceptButton = Me.btnConverti
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(392, 178)
        Me.Controls.Add(Me.PanelRGB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmRGB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmRGB"
        CType(Me.PanelRGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRGB.ResumeLayout(False)
        Me.PanelRGB.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelRGB As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents btnConverti As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtG As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtR As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblB As System.Windows.Forms.Label
    Private WithEvents lblG As System.Windows.Forms.Label
    Private WithEvents lblR As System.Windows.Forms.Label
    Private WithEvents lblColore16Bit As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
