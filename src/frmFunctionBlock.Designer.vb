<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFunctionBlock
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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
        Me.lblBlocco = New System.Windows.Forms.Label()
        Me.dgvParametri = New System.Windows.Forms.DataGridView()
        CType(Me.dgvParametri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBlocco
        '
        Me.lblBlocco.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBlocco.Height = 36
        Me.lblBlocco.Name = "lblBlocco"
        '
        'dgvParametri
        '
        Me.dgvParametri.AllowUserToAddRows = False
        Me.dgvParametri.AllowUserToDeleteRows = False
        Me.dgvParametri.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvParametri.ColumnCount = 5
        Me.dgvParametri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvParametri.Name = "dgvParametri"
        Me.dgvParametri.ReadOnly = True
        Me.dgvParametri.RowHeadersVisible = False
        '
        'frmFunctionBlock
        '
        Me.ClientSize = New System.Drawing.Size(520, 260)
        Me.Controls.Add(Me.dgvParametri)
        Me.Controls.Add(Me.lblBlocco)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmFunctionBlock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgvParametri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblBlocco As System.Windows.Forms.Label
    Friend WithEvents dgvParametri As System.Windows.Forms.DataGridView
End Class
