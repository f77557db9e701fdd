Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabellaStringhe
	Inherits KryptonForm

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.dgvStringhe = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
		Me.PanelPulsanti = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
		Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		CType(Me.dgvStringhe, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelPulsanti.SuspendLayout()
		Me.SuspendLayout()
		'
		'dgvStringhe
		'
		Me.dgvStringhe.AllowUserToAddRows = False
		Me.dgvStringhe.AllowUserToDeleteRows = False
		Me.dgvStringhe.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgvStringhe.Location = New System.Drawing.Point(0, 0)
		Me.dgvStringhe.Name = "dgvStringhe"
		Me.dgvStringhe.RowHeadersVisible = False
		Me.dgvStringhe.Size = New System.Drawing.Size(760, 430)
		Me.dgvStringhe.TabIndex = 0
		'
		'PanelPulsanti
		'
		Me.PanelPulsanti.Controls.Add(Me.btnOK)
		Me.PanelPulsanti.Controls.Add(Me.btnAnnulla)
		Me.PanelPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelPulsanti.Location = New System.Drawing.Point(0, 430)
		Me.PanelPulsanti.Name = "PanelPulsanti"
		Me.PanelPulsanti.Size = New System.Drawing.Size(760, 50)
		Me.PanelPulsanti.TabIndex = 1
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.Location = New System.Drawing.Point(556, 5)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(94, 40)
		Me.btnOK.TabIndex = 0
		Me.btnOK.Text = "OK"
		'
		'btnAnnulla
		'
		Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnAnnulla.Location = New System.Drawing.Point(656, 5)
		Me.btnAnnulla.Name = "btnAnnulla"
		Me.btnAnnulla.Size = New System.Drawing.Size(94, 40)
		Me.btnAnnulla.TabIndex = 1
		Me.btnAnnulla.Text = "Annulla"
		'
		'frmTabellaStringhe
		'
		Me.CancelButton = Me.btnAnnulla
		Me.ClientSize = New System.Drawing.Size(760, 480)
		Me.Controls.Add(Me.dgvStringhe)
		Me.Controls.Add(Me.PanelPulsanti)
		Me.Name = "frmTabellaStringhe"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		CType(Me.dgvStringhe, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PanelPulsanti.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents dgvStringhe As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
	Friend WithEvents PanelPulsanti As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
