<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneFont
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneFont))
        Me.PanelFont = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblFontInterni = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CheckedListBoxFonts = New System.Windows.Forms.CheckedListBox()
        Me.lblNumFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnInviaFont = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblElencoFont = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblSerRem = New System.Windows.Forms.Label()
        CType(Me.PanelFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFont.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFont
        '
        Me.PanelFont.Controls.Add(Me.lblSerRem)
        Me.PanelFont.Controls.Add(Me.lblInfo)
        Me.PanelFont.Controls.Add(Me.lblFontInterni)
        Me.PanelFont.Controls.Add(Me.btnAnnulla)
        Me.PanelFont.Controls.Add(Me.btnEsci)
        Me.PanelFont.Controls.Add(Me.CheckedListBoxFonts)
        Me.PanelFont.Controls.Add(Me.lblNumFont)
        Me.PanelFont.Controls.Add(Me.btnInviaFont)
        Me.PanelFont.Controls.Add(Me.lblElencoFont)
        Me.PanelFont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFont.Location = New System.Drawing.Point(0, 0)
        Me.PanelFont.Name = "PanelFont"
        Me.PanelFont.Size = New System.Drawing.Size(466, 390)
        Me.PanelFont.TabIndex = 0
        '
        'lblFontInterni
        '
        Me.lblFontInterni.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblFontInterni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontInterni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontInterni.ForeColor = System.Drawing.Color.Black
        Me.lblFontInterni.Image = My.Resources.Resources.Info16
        Me.lblFontInterni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFontInterni.Location = New System.Drawing.Point(260, 123)
        Me.lblFontInterni.Name = "lblFontInterni"
        Me.lblFontInterni.Size = New System.Drawing.Size(194, 45)
        Me.lblFontInterni.TabIndex = 93
        Me.lblFontInterni.Text = "Font Interni : Standard"
        Me.lblFontInterni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(260, 334)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 92
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(160, 334)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(94, 44)
        Me.btnEsci.TabIndex = 91
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "OK"
        '
        'CheckedListBoxFonts
        '
        Me.CheckedListBoxFonts.CheckOnClick = True
        Me.CheckedListBoxFonts.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBoxFonts.FormattingEnabled = True
        Me.CheckedListBoxFonts.Location = New System.Drawing.Point(12, 39)
        Me.CheckedListBoxFonts.Name = "CheckedListBoxFonts"
        Me.CheckedListBoxFonts.ScrollAlwaysVisible = True
        Me.CheckedListBoxFonts.Size = New System.Drawing.Size(242, 220)
        Me.CheckedListBoxFonts.TabIndex = 89
        '
        'lblNumFont
        '
        Me.lblNumFont.AutoSize = False
        Me.lblNumFont.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumFont.Location = New System.Drawing.Point(260, 171)
        Me.lblNumFont.Name = "lblNumFont"
        Me.lblNumFont.Size = New System.Drawing.Size(194, 43)
        Me.lblNumFont.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumFont.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumFont.TabIndex = 88
        Me.lblNumFont.Values.Text = "Font Selezionati = xx"
        '
        'btnInviaFont
        '
        Me.btnInviaFont.Location = New System.Drawing.Point(260, 284)
        Me.btnInviaFont.Name = "btnInviaFont"
        Me.btnInviaFont.Size = New System.Drawing.Size(194, 44)
        Me.btnInviaFont.TabIndex = 9
        Me.btnInviaFont.Values.Text = "Compila e Invia Font [ F1 ]"
        '
        'lblElencoFont
        '
        Me.lblElencoFont.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblElencoFont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblElencoFont.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblElencoFont.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElencoFont.ForeColor = System.Drawing.Color.White
        Me.lblElencoFont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblElencoFont.Location = New System.Drawing.Point(0, 0)
        Me.lblElencoFont.Name = "lblElencoFont"
        Me.lblElencoFont.Size = New System.Drawing.Size(466, 36)
        Me.lblElencoFont.TabIndex = 5
        Me.lblElencoFont.Text = "Selezionare i Font da ATTIVARE per usarli nel Progetto :"
        Me.lblElencoFont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.White
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Image = My.Resources.Resources.Right16
        Me.lblInfo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblInfo.Location = New System.Drawing.Point(12, 262)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(242, 66)
        Me.lblInfo.TabIndex = 95
        Me.lblInfo.Text = "Una volta selezionati i FONT occorre compilarli e inviarli al PLC utilizzando il s" & _
            "eguente pulsante :"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSerRem
        '
        Me.lblSerRem.BackColor = System.Drawing.Color.White
        Me.lblSerRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSerRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerRem.Location = New System.Drawing.Point(260, 262)
        Me.lblSerRem.Name = "lblSerRem"
        Me.lblSerRem.Size = New System.Drawing.Size(194, 19)
        Me.lblSerRem.TabIndex = 96
        Me.lblSerRem.Text = "[Seriale]"
        Me.lblSerRem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmGestioneFont
        '
        Me.AcceptButton = Me.btnEsci
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(466, 390)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelFont)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestioneFont"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Font"
        CType(Me.PanelFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFont.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFont As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents lblElencoFont As System.Windows.Forms.Label
    Friend WithEvents btnInviaFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CheckedListBoxFonts As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblFontInterni As System.Windows.Forms.Label
    Friend WithEvents lblNumFont As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblSerRem As System.Windows.Forms.Label
End Class
