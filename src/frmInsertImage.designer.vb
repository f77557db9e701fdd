<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertImage
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PanelDimImage As ComponentFactory.Krypton.Toolkit.KryptonPanel

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsertImage))
        Me.PanelDimImage = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbPosZero = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbPosIniziale = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBoxAnteprima = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.picImmagine = New System.Windows.Forms.PictureBox()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.PicTmp = New System.Windows.Forms.PictureBox()
        Me.lblMaxAlt = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMaxLar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkMantieniProporzioni = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbAltezza = New System.Windows.Forms.ComboBox()
        Me.cmbLarghezza = New System.Windows.Forms.ComboBox()
        Me.lblAltezza = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblLarghezza = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.PanelDimImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDimImage.SuspendLayout()
        CType(Me.GroupBoxAnteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxAnteprima.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAnteprima.Panel.SuspendLayout()
        Me.GroupBoxAnteprima.SuspendLayout()
        CType(Me.picImmagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelDimImage
        '
        Me.PanelDimImage.Controls.Add(Me.rbPosZero)
        Me.PanelDimImage.Controls.Add(Me.rbPosIniziale)
        Me.PanelDimImage.Controls.Add(Me.GroupBoxAnteprima)
        Me.PanelDimImage.Controls.Add(Me.lblTitolo)
        Me.PanelDimImage.Controls.Add(Me.PicTmp)
        Me.PanelDimImage.Controls.Add(Me.lblMaxAlt)
        Me.PanelDimImage.Controls.Add(Me.lblMaxLar)
        Me.PanelDimImage.Controls.Add(Me.btnAnnulla)
        Me.PanelDimImage.Controls.Add(Me.btnOK)
        Me.PanelDimImage.Controls.Add(Me.chkMantieniProporzioni)
        Me.PanelDimImage.Controls.Add(Me.cmbAltezza)
        Me.PanelDimImage.Controls.Add(Me.cmbLarghezza)
        Me.PanelDimImage.Controls.Add(Me.lblAltezza)
        Me.PanelDimImage.Controls.Add(Me.lblLarghezza)
        Me.PanelDimImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDimImage.Location = New System.Drawing.Point(0, 0)
        Me.PanelDimImage.Name = "PanelDimImage"
        Me.PanelDimImage.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelDimImage.Size = New System.Drawing.Size(576, 354)
        Me.PanelDimImage.TabIndex = 0
        '
        'rbPosZero
        '
        Me.rbPosZero.AutoSize = False
        Me.rbPosZero.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbPosZero.Location = New System.Drawing.Point(12, 243)
        Me.rbPosZero.Name = "rbPosZero"
        Me.rbPosZero.Size = New System.Drawing.Size(216, 20)
        Me.rbPosZero.TabIndex = 120
        Me.rbPosZero.Values.Text = "Posizione di Zero = X : 000 - Y : 000"
        '
        'rbPosIniziale
        '
        Me.rbPosIniziale.AutoSize = False
        Me.rbPosIniziale.Checked = True
        Me.rbPosIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbPosIniziale.Location = New System.Drawing.Point(12, 222)
        Me.rbPosIniziale.Name = "rbPosIniziale"
        Me.rbPosIniziale.Size = New System.Drawing.Size(217, 20)
        Me.rbPosIniziale.TabIndex = 119
        Me.rbPosIniziale.Values.Text = "Posizione Attuale = X : 000 - Y : 000"
        '
        'GroupBoxAnteprima
        '
        Me.GroupBoxAnteprima.Location = New System.Drawing.Point(235, 8)
        Me.GroupBoxAnteprima.Name = "GroupBoxAnteprima"
        '
        'GroupBoxAnteprima.Panel
        '
        Me.GroupBoxAnteprima.Panel.Controls.Add(Me.picImmagine)
        Me.GroupBoxAnteprima.Size = New System.Drawing.Size(335, 291)
        Me.GroupBoxAnteprima.TabIndex = 118
        Me.GroupBoxAnteprima.Text = "Anteprima"
        Me.GroupBoxAnteprima.Values.Heading = "Anteprima"
        Me.GroupBoxAnteprima.Values.Image = CType(resources.GetObject("GroupBoxAnteprima.Values.Image"), System.Drawing.Image)
        '
        'picImmagine
        '
        Me.picImmagine.BackColor = System.Drawing.Color.White
        Me.picImmagine.Location = New System.Drawing.Point(5, 5)
        Me.picImmagine.Name = "picImmagine"
        Me.picImmagine.Size = New System.Drawing.Size(320, 256)
        Me.picImmagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImmagine.TabIndex = 18
        Me.picImmagine.TabStop = False
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(12, 9)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(209, 32)
        Me.lblTitolo.TabIndex = 108
        Me.lblTitolo.Text = "Dimensioni Immagine"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicTmp
        '
        Me.PicTmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicTmp.Location = New System.Drawing.Point(171, 160)
        Me.PicTmp.Name = "PicTmp"
        Me.PicTmp.Size = New System.Drawing.Size(50, 54)
        Me.PicTmp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTmp.TabIndex = 28
        Me.PicTmp.TabStop = False
        Me.PicTmp.Visible = False
        '
        'lblMaxAlt
        '
        Me.lblMaxAlt.AutoSize = False
        Me.lblMaxAlt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblMaxAlt.Location = New System.Drawing.Point(12, 154)
        Me.lblMaxAlt.Name = "lblMaxAlt"
        Me.lblMaxAlt.Size = New System.Drawing.Size(209, 21)
        Me.lblMaxAlt.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMaxAlt.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMaxAlt.TabIndex = 113
        Me.lblMaxAlt.Values.Text = "Max Altezza = xxx"
        '
        'lblMaxLar
        '
        Me.lblMaxLar.AutoSize = False
        Me.lblMaxLar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblMaxLar.Location = New System.Drawing.Point(12, 89)
        Me.lblMaxLar.Name = "lblMaxLar"
        Me.lblMaxLar.Size = New System.Drawing.Size(209, 21)
        Me.lblMaxLar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMaxLar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMaxLar.TabIndex = 112
        Me.lblMaxLar.Values.Text = "Max Larghezza = xxx"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(465, 305)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(99, 43)
        Me.btnAnnulla.TabIndex = 111
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(360, 305)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(99, 43)
        Me.btnOK.TabIndex = 110
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'chkMantieniProporzioni
        '
        Me.chkMantieniProporzioni.AutoSize = False
        Me.chkMantieniProporzioni.Checked = True
        Me.chkMantieniProporzioni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMantieniProporzioni.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkMantieniProporzioni.Location = New System.Drawing.Point(12, 187)
        Me.chkMantieniProporzioni.Name = "chkMantieniProporzioni"
        Me.chkMantieniProporzioni.Size = New System.Drawing.Size(209, 29)
        Me.chkMantieniProporzioni.TabIndex = 109
        Me.chkMantieniProporzioni.Text = "Mantieni Proporzioni"
        Me.chkMantieniProporzioni.Values.Text = "Mantieni Proporzioni"
        '
        'cmbAltezza
        '
        Me.cmbAltezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltezza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAltezza.FormattingEnabled = True
        Me.cmbAltezza.Location = New System.Drawing.Point(141, 133)
        Me.cmbAltezza.Name = "cmbAltezza"
        Me.cmbAltezza.Size = New System.Drawing.Size(80, 21)
        Me.cmbAltezza.TabIndex = 22
        '
        'cmbLarghezza
        '
        Me.cmbLarghezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLarghezza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbLarghezza.FormattingEnabled = True
        Me.cmbLarghezza.Location = New System.Drawing.Point(141, 68)
        Me.cmbLarghezza.Name = "cmbLarghezza"
        Me.cmbLarghezza.Size = New System.Drawing.Size(80, 21)
        Me.cmbLarghezza.TabIndex = 21
        '
        'lblAltezza
        '
        Me.lblAltezza.AutoSize = False
        Me.lblAltezza.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAltezza.Location = New System.Drawing.Point(12, 133)
        Me.lblAltezza.Name = "lblAltezza"
        Me.lblAltezza.Size = New System.Drawing.Size(118, 21)
        Me.lblAltezza.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAltezza.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAltezza.TabIndex = 20
        Me.lblAltezza.Values.Text = "Altezza : "
        '
        'lblLarghezza
        '
        Me.lblLarghezza.AutoSize = False
        Me.lblLarghezza.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLarghezza.Location = New System.Drawing.Point(12, 68)
        Me.lblLarghezza.Name = "lblLarghezza"
        Me.lblLarghezza.Size = New System.Drawing.Size(118, 21)
        Me.lblLarghezza.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLarghezza.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLarghezza.TabIndex = 19
        Me.lblLarghezza.Values.Text = "Larghezza :"
        '
        'frmInsertImage
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(576, 354)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelDimImage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dimensioni Immagine"
        CType(Me.PanelDimImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDimImage.ResumeLayout(False)
        CType(Me.GroupBoxAnteprima.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAnteprima.Panel.ResumeLayout(False)
        CType(Me.GroupBoxAnteprima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAnteprima.ResumeLayout(False)
        CType(Me.picImmagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picImmagine As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAltezza As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLarghezza As System.Windows.Forms.ComboBox
    Friend WithEvents lblAltezza As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLarghezza As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents chkMantieniProporzioni As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblMaxAlt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMaxLar As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PicTmp As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxAnteprima As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbPosZero As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbPosIniziale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
