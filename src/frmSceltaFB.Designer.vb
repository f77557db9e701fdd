<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaFB
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei 
    'componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaFB))
        Me.PanelSceltaFB = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkIncondizionato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMascherato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblCommento = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbElencoFB = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNomeBloccoFunzione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        CType(Me.PanelSceltaFB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSceltaFB.SuspendLayout()
        CType(Me.cmbElencoFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSceltaFB
        '
        Me.PanelSceltaFB.Controls.Add(Me.chkIncondizionato)
        Me.PanelSceltaFB.Controls.Add(Me.chkMascherato)
        Me.PanelSceltaFB.Controls.Add(Me.lblCommento)
        Me.PanelSceltaFB.Controls.Add(Me.btnAnnulla)
        Me.PanelSceltaFB.Controls.Add(Me.btnOK)
        Me.PanelSceltaFB.Controls.Add(Me.cmbElencoFB)
        Me.PanelSceltaFB.Controls.Add(Me.lblNomeBloccoFunzione)
        Me.PanelSceltaFB.Controls.Add(Me.picSfondo)
        Me.PanelSceltaFB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSceltaFB.Location = New System.Drawing.Point(0, 0)
        Me.PanelSceltaFB.Name = "PanelSceltaFB"
        Me.PanelSceltaFB.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelSceltaFB.Size = New System.Drawing.Size(570, 141)
        Me.PanelSceltaFB.TabIndex = 0
        '
        'chkIncondizionato
        '
        Me.chkIncondizionato.AutoSize = False
        Me.chkIncondizionato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkIncondizionato.Location = New System.Drawing.Point(145, 81)
        Me.chkIncondizionato.Name = "chkIncondizionato"
        Me.chkIncondizionato.Size = New System.Drawing.Size(117, 31)
        Me.chkIncondizionato.TabIndex = 33
        Me.chkIncondizionato.Text = "Incondizionato"
        Me.chkIncondizionato.Values.Text = "Incondizionato"
        '
        'chkMascherato
        '
        Me.chkMascherato.AutoSize = False
        Me.chkMascherato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkMascherato.Location = New System.Drawing.Point(145, 110)
        Me.chkMascherato.Name = "chkMascherato"
        Me.chkMascherato.Size = New System.Drawing.Size(117, 27)
        Me.chkMascherato.TabIndex = 34
        Me.chkMascherato.Text = "Mascherato"
        Me.chkMascherato.Values.Text = "Mascherato"
        '
        'lblCommento
        '
        Me.lblCommento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCommento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCommento.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommento.ForeColor = System.Drawing.Color.Black
        Me.lblCommento.Image = CType(resources.GetObject("lblCommento.Image"), System.Drawing.Image)
        Me.lblCommento.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCommento.Location = New System.Drawing.Point(145, 36)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(410, 42)
        Me.lblCommento.TabIndex = 32
        Me.lblCommento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(426, 85)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(129, 44)
        Me.btnAnnulla.TabIndex = 30
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla [ESC]"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(284, 85)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(129, 44)
        Me.btnOK.TabIndex = 29
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK [ENTER]"
        '
        'cmbElencoFB
        '
        Me.cmbElencoFB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbElencoFB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbElencoFB.DropDownWidth = 194
        Me.cmbElencoFB.Location = New System.Drawing.Point(284, 12)
        Me.cmbElencoFB.Name = "cmbElencoFB"
        Me.cmbElencoFB.Size = New System.Drawing.Size(271, 21)
        Me.cmbElencoFB.TabIndex = 23
        '
        'lblNomeBloccoFunzione
        '
        Me.lblNomeBloccoFunzione.AutoSize = False
        Me.lblNomeBloccoFunzione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNomeBloccoFunzione.Location = New System.Drawing.Point(145, 12)
        Me.lblNomeBloccoFunzione.Name = "lblNomeBloccoFunzione"
        Me.lblNomeBloccoFunzione.Size = New System.Drawing.Size(133, 21)
        Me.lblNomeBloccoFunzione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNomeBloccoFunzione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNomeBloccoFunzione.TabIndex = 22
        Me.lblNomeBloccoFunzione.Values.Text = "Blocco Funzione :"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Dock = System.Windows.Forms.DockStyle.Left
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(0, 0)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(139, 141)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 31
        Me.picSfondo.TabStop = False
        '
        'frmSceltaFB
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(570, 141)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelSceltaFB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaFB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleziona il Blocco Funzione da inserire"
        CType(Me.PanelSceltaFB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSceltaFB.ResumeLayout(False)
        CType(Me.cmbElencoFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSceltaFB As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbElencoFB As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNomeBloccoFunzione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Private WithEvents lblCommento As System.Windows.Forms.Label
    Friend WithEvents chkIncondizionato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMascherato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
