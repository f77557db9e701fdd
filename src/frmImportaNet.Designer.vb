<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaNet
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportaNet))
		Me.PanelImportaNet = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
		Me.picImporta = New System.Windows.Forms.PictureBox()
		Me.cmbNet = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
		Me.rbPrima = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.rbFondo = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.lblTitolo2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.lblNomeFile = New System.Windows.Forms.Label()
		Me.lblTitolo1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.btnSfoglia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		CType(Me.PanelImportaNet, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelImportaNet.SuspendLayout()
		CType(Me.picImporta, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbNet, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PanelImportaNet
		'
		Me.PanelImportaNet.Controls.Add(Me.picImporta)
		Me.PanelImportaNet.Controls.Add(Me.cmbNet)
		Me.PanelImportaNet.Controls.Add(Me.rbPrima)
		Me.PanelImportaNet.Controls.Add(Me.rbFondo)
		Me.PanelImportaNet.Controls.Add(Me.lblTitolo2)
		Me.PanelImportaNet.Controls.Add(Me.lblNomeFile)
		Me.PanelImportaNet.Controls.Add(Me.lblTitolo1)
		Me.PanelImportaNet.Controls.Add(Me.btnSfoglia)
		Me.PanelImportaNet.Controls.Add(Me.btnAnnulla)
		Me.PanelImportaNet.Controls.Add(Me.btnOK)
		Me.PanelImportaNet.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PanelImportaNet.Location = New System.Drawing.Point(0, 0)
		Me.PanelImportaNet.Name = "PanelImportaNet"
		Me.PanelImportaNet.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormCustom2
		Me.PanelImportaNet.Size = New System.Drawing.Size(684, 169)
		Me.PanelImportaNet.TabIndex = 0
		'
		'picImporta
		'
		Me.picImporta.BackColor = System.Drawing.Color.Transparent
		Me.picImporta.Image = CType(resources.GetObject("picImporta.Image"), System.Drawing.Image)
		Me.picImporta.Location = New System.Drawing.Point(630, 37)
		Me.picImporta.Name = "picImporta"
		Me.picImporta.Size = New System.Drawing.Size(43, 44)
		Me.picImporta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.picImporta.TabIndex = 20
		Me.picImporta.TabStop = False
		'
		'cmbNet
		'
		Me.cmbNet.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmbNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbNet.DropDownWidth = 194
		Me.cmbNet.Enabled = False
		Me.cmbNet.Location = New System.Drawing.Point(192, 132)
		Me.cmbNet.Name = "cmbNet"
		Me.cmbNet.Size = New System.Drawing.Size(242, 21)
		Me.cmbNet.TabIndex = 27
		'
		'rbPrima
		'
		Me.rbPrima.AutoSize = False
		Me.rbPrima.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
		Me.rbPrima.Location = New System.Drawing.Point(12, 133)
		Me.rbPrima.Name = "rbPrima"
		Me.rbPrima.Size = New System.Drawing.Size(174, 20)
		Me.rbPrima.TabIndex = 26
		Me.rbPrima.Values.Text = "Prima del Network :"
		'
		'rbFondo
		'
		Me.rbFondo.AutoSize = False
		Me.rbFondo.Checked = True
		Me.rbFondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
		Me.rbFondo.Location = New System.Drawing.Point(12, 111)
		Me.rbFondo.Name = "rbFondo"
		Me.rbFondo.Size = New System.Drawing.Size(174, 20)
		Me.rbFondo.TabIndex = 25
		Me.rbFondo.Values.Text = "In fondo al Progetto"
		'
		'lblTitolo2
		'
		Me.lblTitolo2.AutoSize = False
		Me.lblTitolo2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
		Me.lblTitolo2.Location = New System.Drawing.Point(12, 84)
		Me.lblTitolo2.Name = "lblTitolo2"
		Me.lblTitolo2.Size = New System.Drawing.Size(500, 21)
		Me.lblTitolo2.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
		Me.lblTitolo2.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.lblTitolo2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
		Me.lblTitolo2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.lblTitolo2.TabIndex = 24
		Me.lblTitolo2.UseWaitCursor = True
		Me.lblTitolo2.Values.Text = " 2 - Selezionare se si vuole inserire una nuova lingua o sovrascrivere una lingua " & _
			"esistente :"
		'
		'lblNomeFile
		'
		Me.lblNomeFile.BackColor = System.Drawing.Color.LemonChiffon
		Me.lblNomeFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblNomeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomeFile.ForeColor = System.Drawing.Color.Black
		Me.lblNomeFile.Image = CType(resources.GetObject("lblNomeFile.Image"), System.Drawing.Image)
		Me.lblNomeFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblNomeFile.Location = New System.Drawing.Point(12, 36)
		Me.lblNomeFile.Name = "lblNomeFile"
		Me.lblNomeFile.Size = New System.Drawing.Size(500, 45)
		Me.lblNomeFile.TabIndex = 22
		Me.lblNomeFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblTitolo1
		'
		Me.lblTitolo1.AutoSize = False
		Me.lblTitolo1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
		Me.lblTitolo1.Location = New System.Drawing.Point(12, 12)
		Me.lblTitolo1.Name = "lblTitolo1"
		Me.lblTitolo1.Size = New System.Drawing.Size(500, 21)
		Me.lblTitolo1.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
		Me.lblTitolo1.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.lblTitolo1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
		Me.lblTitolo1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.lblTitolo1.TabIndex = 21
		Me.lblTitolo1.UseWaitCursor = True
		Me.lblTitolo1.Values.Text = " 1 - Selezionare il file con i Network da importare :"
		'
		'btnSfoglia
		'
		Me.btnSfoglia.Location = New System.Drawing.Point(515, 36)
		Me.btnSfoglia.Name = "btnSfoglia"
		Me.btnSfoglia.Size = New System.Drawing.Size(109, 45)
		Me.btnSfoglia.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
		Me.btnSfoglia.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.btnSfoglia.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
		Me.btnSfoglia.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
		Me.btnSfoglia.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.btnSfoglia.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
		Me.btnSfoglia.TabIndex = 23
		Me.btnSfoglia.Values.Image = CType(resources.GetObject("btnSfoglia.Values.Image"), System.Drawing.Image)
		Me.btnSfoglia.Values.Text = "Sfoglia..."
		'
		'btnAnnulla
		'
		Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnAnnulla.Location = New System.Drawing.Point(578, 113)
		Me.btnAnnulla.Name = "btnAnnulla"
		Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
		Me.btnAnnulla.TabIndex = 18
		Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
		Me.btnAnnulla.Values.Text = "Annulla"
		'
		'btnOK
		'
		Me.btnOK.Location = New System.Drawing.Point(478, 113)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(94, 44)
		Me.btnOK.TabIndex = 17
		Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
		Me.btnOK.Values.Text = "OK"
		'
		'frmImportaNet
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnAnnulla
		Me.ClientSize = New System.Drawing.Size(684, 169)
		Me.Controls.Add(Me.PanelImportaNet)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmImportaNet"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Importa Network"
		CType(Me.PanelImportaNet, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PanelImportaNet.ResumeLayout(False)
		CType(Me.picImporta, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbNet, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents PanelImportaNet As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picImporta As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblNomeFile As System.Windows.Forms.Label
    Friend WithEvents lblTitolo1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbNet As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents rbPrima As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbFondo As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblTitolo2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
