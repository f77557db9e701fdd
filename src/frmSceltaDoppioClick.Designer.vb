<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaDoppioClick
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaDoppioClick))
        Me.PanelDoppioClick = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PicImmagini = New System.Windows.Forms.PictureBox()
        Me.btnCaricaImmagine = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEstraiImmagine = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSceltaVar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaVariabile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelDoppioClick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDoppioClick.SuspendLayout()
        CType(Me.PicImmagini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelDoppioClick
        '
        Me.PanelDoppioClick.Controls.Add(Me.btnAnnulla)
        Me.PanelDoppioClick.Controls.Add(Me.PicImmagini)
        Me.PanelDoppioClick.Controls.Add(Me.btnCaricaImmagine)
        Me.PanelDoppioClick.Controls.Add(Me.btnEstraiImmagine)
        Me.PanelDoppioClick.Controls.Add(Me.btnSceltaVar)
        Me.PanelDoppioClick.Controls.Add(Me.btnModificaVariabile)
        Me.PanelDoppioClick.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDoppioClick.Location = New System.Drawing.Point(0, 0)
        Me.PanelDoppioClick.Name = "PanelDoppioClick"
        Me.PanelDoppioClick.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelDoppioClick.Size = New System.Drawing.Size(398, 231)
        Me.PanelDoppioClick.TabIndex = 0
        '
        'PicImmagini
        '
        Me.PicImmagini.BackColor = System.Drawing.Color.Gainsboro
        Me.PicImmagini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicImmagini.Location = New System.Drawing.Point(12, 173)
        Me.PicImmagini.Name = "PicImmagini"
        Me.PicImmagini.Size = New System.Drawing.Size(38, 45)
        Me.PicImmagini.TabIndex = 5
        Me.PicImmagini.TabStop = False
        Me.PicImmagini.Visible = False
        '
        'btnCaricaImmagine
        '
        Me.btnCaricaImmagine.Location = New System.Drawing.Point(206, 11)
        Me.btnCaricaImmagine.Name = "btnCaricaImmagine"
        Me.btnCaricaImmagine.Size = New System.Drawing.Size(180, 156)
        Me.btnCaricaImmagine.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCaricaImmagine.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCaricaImmagine.TabIndex = 5
        Me.btnCaricaImmagine.Values.Image = CType(resources.GetObject("btnCaricaImmagine.Values.Image"), System.Drawing.Image)
        Me.btnCaricaImmagine.Values.Text = "Carica Immagine [C]"
        '
        'btnEstraiImmagine
        '
        Me.btnEstraiImmagine.Location = New System.Drawing.Point(12, 12)
        Me.btnEstraiImmagine.Name = "btnEstraiImmagine"
        Me.btnEstraiImmagine.Size = New System.Drawing.Size(180, 156)
        Me.btnEstraiImmagine.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEstraiImmagine.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEstraiImmagine.TabIndex = 4
        Me.btnEstraiImmagine.Values.Image = CType(resources.GetObject("btnEstraiImmagine.Values.Image"), System.Drawing.Image)
        Me.btnEstraiImmagine.Values.Text = "Estrai Immagine [E]"
        '
        'btnSceltaVar
        '
        Me.btnSceltaVar.Location = New System.Drawing.Point(12, 11)
        Me.btnSceltaVar.Name = "btnSceltaVar"
        Me.btnSceltaVar.Size = New System.Drawing.Size(180, 156)
        Me.btnSceltaVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSceltaVar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSceltaVar.TabIndex = 2
        Me.btnSceltaVar.Values.Image = CType(resources.GetObject("btnSceltaVar.Values.Image"), System.Drawing.Image)
        Me.btnSceltaVar.Values.Text = "Cambia la Variabile scelta [S]"
        '
        'btnModificaVariabile
        '
        Me.btnModificaVariabile.Location = New System.Drawing.Point(206, 11)
        Me.btnModificaVariabile.Name = "btnModificaVariabile"
        Me.btnModificaVariabile.Size = New System.Drawing.Size(180, 156)
        Me.btnModificaVariabile.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaVariabile.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnModificaVariabile.TabIndex = 3
        Me.btnModificaVariabile.Values.Image = CType(resources.GetObject("btnModificaVariabile.Values.Image"), System.Drawing.Image)
        Me.btnModificaVariabile.Values.Text = "Apri impostazioni Variabile [V]"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(292, 175)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 5
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'frmSceltaDoppioClick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 231)
        Me.Controls.Add(Me.PanelDoppioClick)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmSceltaDoppioClick"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scegli operazione da eseguire :"
        CType(Me.PanelDoppioClick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDoppioClick.ResumeLayout(False)
        CType(Me.PicImmagini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelDoppioClick As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnModificaVariabile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSceltaVar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCaricaImmagine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEstraiImmagine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PicImmagini As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
