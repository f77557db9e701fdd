Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportExportTesti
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
		Me.PanelTesti = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
		Me.lblLingua = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.cmbLingua = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
		Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.PanelTesti.SuspendLayout()
		Me.SuspendLayout()
		'
		'PanelTesti
		'
		Me.PanelTesti.Controls.Add(Me.lblLingua)
		Me.PanelTesti.Controls.Add(Me.cmbLingua)
		Me.PanelTesti.Controls.Add(Me.btnOK)
		Me.PanelTesti.Controls.Add(Me.btnAnnulla)
		Me.PanelTesti.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PanelTesti.Location = New System.Drawing.Point(0, 0)
		Me.PanelTesti.Name = "PanelTesti"
		Me.PanelTesti.Size = New System.Drawing.Size(330, 110)
		Me.PanelTesti.TabIndex = 0
		'
		'lblLingua
		'
		Me.lblLingua.Location = New System.Drawing.Point(12, 15)
		Me.lblLingua.Name = "lblLingua"
		Me.lblLingua.Size = New System.Drawing.Size(100, 20)
		Me.lblLingua.TabIndex = 0
		'
		'cmbLingua
		'
		Me.cmbLingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLingua.Location = New System.Drawing.Point(120, 12)
		Me.cmbLingua.Name = "cmbLingua"
		Me.cmbLingua.Size = New System.Drawing.Size(195, 21)
		Me.cmbLingua.TabIndex = 1
		'
		'btnOK
		'
		Me.btnOK.Location = New System.Drawing.Point(120, 55)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(94, 40)
		Me.btnOK.TabIndex = 2
		Me.btnOK.Text = "OK"
		'
		'btnAnnulla
		'
		Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnAnnulla.Location = New System.Drawing.Point(221, 55)
		Me.btnAnnulla.Name = "btnAnnulla"
		Me.btnAnnulla.Size = New System.Drawing.Size(94, 40)
		Me.btnAnnulla.TabIndex = 3
		Me.btnAnnulla.Text = "Annulla"
		'
		'frmImportExportTesti
		'
		Me.AcceptButton = Me.btnOK
		Me.CancelButton = Me.btnAnnulla
		Me.ClientSize = New System.Drawing.Size(330, 110)
		Me.Controls.Add(Me.PanelTesti)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmImportExportTesti"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.PanelTesti.ResumeLayout(False)
		Me.PanelTesti.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents PanelTesti As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents lblLingua As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents cmbLingua As ComponentFactory.Krypton.Toolkit.KryptonComboBox
	Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
