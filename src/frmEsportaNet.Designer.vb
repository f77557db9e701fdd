<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEsportaNet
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEsportaNet))
        Me.PanelEsportaNet = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picEsporta = New System.Windows.Forms.PictureBox()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNetEnd = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNetEnd = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.lblNetIni = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNetIni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelEsportaNet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEsportaNet.SuspendLayout()
        CType(Me.picEsporta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNetEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNetIni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEsportaNet
        '
        Me.PanelEsportaNet.Controls.Add(Me.btnAnnulla)
        Me.PanelEsportaNet.Controls.Add(Me.btnOK)
        Me.PanelEsportaNet.Controls.Add(Me.picEsporta)
        Me.PanelEsportaNet.Controls.Add(Me.lblTitolo)
        Me.PanelEsportaNet.Controls.Add(Me.cmbNetEnd)
        Me.PanelEsportaNet.Controls.Add(Me.lblNetEnd)
        Me.PanelEsportaNet.Controls.Add(Me.picSfondo)
        Me.PanelEsportaNet.Controls.Add(Me.lblNetIni)
        Me.PanelEsportaNet.Controls.Add(Me.cmbNetIni)
        Me.PanelEsportaNet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEsportaNet.Location = New System.Drawing.Point(0, 0)
        Me.PanelEsportaNet.Name = "PanelEsportaNet"
        Me.PanelEsportaNet.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.PanelEsportaNet.Size = New System.Drawing.Size(442, 147)
        Me.PanelEsportaNet.TabIndex = 0
        '
        'picEsporta
        '
        Me.picEsporta.BackColor = System.Drawing.Color.Transparent
        Me.picEsporta.Image = CType(resources.GetObject("picEsporta.Image"), System.Drawing.Image)
        Me.picEsporta.Location = New System.Drawing.Point(135, 91)
        Me.picEsporta.Name = "picEsporta"
        Me.picEsporta.Size = New System.Drawing.Size(43, 44)
        Me.picEsporta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEsporta.TabIndex = 16
        Me.picEsporta.TabStop = False
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitolo.Location = New System.Drawing.Point(135, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(295, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 15
        Me.lblTitolo.Values.Text = "Selezionare il range di Network da esportare"
        '
        'cmbNetEnd
        '
        Me.cmbNetEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNetEnd.DropDownWidth = 194
        Me.cmbNetEnd.Location = New System.Drawing.Point(257, 57)
        Me.cmbNetEnd.Name = "cmbNetEnd"
        Me.cmbNetEnd.Size = New System.Drawing.Size(173, 21)
        Me.cmbNetEnd.TabIndex = 14
        '
        'lblNetEnd
        '
        Me.lblNetEnd.AutoSize = False
        Me.lblNetEnd.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNetEnd.Location = New System.Drawing.Point(135, 57)
        Me.lblNetEnd.Name = "lblNetEnd"
        Me.lblNetEnd.Size = New System.Drawing.Size(116, 21)
        Me.lblNetEnd.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNetEnd.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNetEnd.TabIndex = 13
        Me.lblNetEnd.Values.Text = "Network Finale : "
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(3, 3)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 132)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 12
        Me.picSfondo.TabStop = False
        '
        'lblNetIni
        '
        Me.lblNetIni.AutoSize = False
        Me.lblNetIni.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNetIni.Location = New System.Drawing.Point(135, 30)
        Me.lblNetIni.Name = "lblNetIni"
        Me.lblNetIni.Size = New System.Drawing.Size(116, 21)
        Me.lblNetIni.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNetIni.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNetIni.TabIndex = 11
        Me.lblNetIni.Values.Text = "Network Iniziale : "
        '
        'cmbNetIni
        '
        Me.cmbNetIni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNetIni.DropDownWidth = 194
        Me.cmbNetIni.Location = New System.Drawing.Point(257, 30)
        Me.cmbNetIni.Name = "cmbNetIni"
        Me.cmbNetIni.Size = New System.Drawing.Size(173, 21)
        Me.cmbNetIni.TabIndex = 10
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(336, 91)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 9
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(236, 91)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmEsportaNet
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(442, 147)
        Me.Controls.Add(Me.PanelEsportaNet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEsportaNet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Esporta Network"
        CType(Me.PanelEsportaNet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEsportaNet.ResumeLayout(False)
        CType(Me.picEsporta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNetEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNetIni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEsportaNet As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbNetIni As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblNetIni As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNetEnd As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNetEnd As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picEsporta As System.Windows.Forms.PictureBox
End Class
