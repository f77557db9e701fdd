Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModem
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
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModem))
        Me.PanelModem = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblNumero = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNumero = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picSfondo = New System.Windows.Forms.PictureBox
        Me.btnChiama = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.PanelModem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelModem.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelModem
        '
        Me.PanelModem.Controls.Add(Me.lblNumero)
        Me.PanelModem.Controls.Add(Me.txtNumero)
        Me.PanelModem.Controls.Add(Me.btnAnnulla)
        Me.PanelModem.Controls.Add(Me.picSfondo)
        Me.PanelModem.Controls.Add(Me.btnChiama)
        Me.PanelModem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelModem.Location = New System.Drawing.Point(0, 0)
        Me.PanelModem.Name = "PanelModem"
        Me.PanelModem.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelModem.Size = New System.Drawing.Size(338, 129)
        Me.PanelModem.TabIndex = 0
        '
        'lblNumero
        '
        Me.lblNumero.AutoSize = False
        Me.lblNumero.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumero.Location = New System.Drawing.Point(135, 12)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(194, 21)
        Me.lblNumero.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumero.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumero.TabIndex = 0
        Me.lblNumero.Values.Text = "Numero di Telefono : "
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(135, 39)
        Me.txtNumero.MaxLength = 24
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(194, 20)
        Me.txtNumero.TabIndex = 1
        Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(235, 73)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Dock = System.Windows.Forms.DockStyle.Left
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(0, 0)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(129, 129)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 6
        Me.picSfondo.TabStop = False
        '
        'btnChiama
        '
        Me.btnChiama.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiama.Location = New System.Drawing.Point(135, 73)
        Me.btnChiama.Name = "btnChiama"
        Me.btnChiama.Size = New System.Drawing.Size(94, 44)
        Me.btnChiama.TabIndex = 2
        Me.btnChiama.Values.Image = CType(resources.GetObject("btnChiama.Values.Image"), System.Drawing.Image)
        Me.btnChiama.Values.Text = "Chiama"
        '
        'frmModem
        '
        Me.AcceptButton = Me.btnChiama
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(338, 129)
        Me.Controls.Add(Me.PanelModem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modem"
        CType(Me.PanelModem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelModem.ResumeLayout(False)
        Me.PanelModem.PerformLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelModem As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChiama As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtNumero As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNumero As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
