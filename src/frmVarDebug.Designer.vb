<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVarDebug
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVarDebug))
        Me.PanelVarDebug = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblVarExt = New System.Windows.Forms.Label()
        Me.lblInfoVar = New System.Windows.Forms.Label()
        Me.txtTestoHTML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblTestoHTML = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSalvaComm = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblIndirizzoVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCommento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnScriviSimb = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaData = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbDimensione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblDimensione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbIndirizzoVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbTipoVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtIndirizzoVar = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblTipoVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelVarDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVarDebug.SuspendLayout()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndirizzoVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelVarDebug
        '
        Me.PanelVarDebug.Controls.Add(Me.lblVarExt)
        Me.PanelVarDebug.Controls.Add(Me.lblInfoVar)
        Me.PanelVarDebug.Controls.Add(Me.txtTestoHTML)
        Me.PanelVarDebug.Controls.Add(Me.lblTestoHTML)
        Me.PanelVarDebug.Controls.Add(Me.btnSalvaComm)
        Me.PanelVarDebug.Controls.Add(Me.lblIndirizzoVar)
        Me.PanelVarDebug.Controls.Add(Me.lblSimbolico)
        Me.PanelVarDebug.Controls.Add(Me.txtCommento)
        Me.PanelVarDebug.Controls.Add(Me.lblCommento)
        Me.PanelVarDebug.Controls.Add(Me.btnScriviSimb)
        Me.PanelVarDebug.Controls.Add(Me.btnSfogliaData)
        Me.PanelVarDebug.Controls.Add(Me.cmbDimensione)
        Me.PanelVarDebug.Controls.Add(Me.lblDimensione)
        Me.PanelVarDebug.Controls.Add(Me.cmbIndirizzoVar)
        Me.PanelVarDebug.Controls.Add(Me.cmbTipoVar)
        Me.PanelVarDebug.Controls.Add(Me.txtIndirizzoVar)
        Me.PanelVarDebug.Controls.Add(Me.txtSimbolico)
        Me.PanelVarDebug.Controls.Add(Me.lblTipoVar)
        Me.PanelVarDebug.Controls.Add(Me.btnAnnulla)
        Me.PanelVarDebug.Controls.Add(Me.btnOK)
        Me.PanelVarDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVarDebug.Location = New System.Drawing.Point(0, 0)
        Me.PanelVarDebug.Name = "PanelVarDebug"
        Me.PanelVarDebug.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelVarDebug.Size = New System.Drawing.Size(617, 218)
        Me.PanelVarDebug.TabIndex = 0
        '
        'lblVarExt
        '
        Me.lblVarExt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVarExt.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarExt.ForeColor = System.Drawing.Color.Black
        Me.lblVarExt.Location = New System.Drawing.Point(249, 127)
        Me.lblVarExt.Name = "lblVarExt"
        Me.lblVarExt.Size = New System.Drawing.Size(354, 29)
        Me.lblVarExt.TabIndex = 18
        Me.lblVarExt.Text = "Variabile Esterna"
        Me.lblVarExt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarExt.Visible = False
        '
        'lblInfoVar
        '
        Me.lblInfoVar.BackColor = System.Drawing.Color.Gold
        Me.lblInfoVar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfoVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoVar.ForeColor = System.Drawing.Color.Black
        Me.lblInfoVar.Image = My.Resources.Resources.Info16
        Me.lblInfoVar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblInfoVar.Location = New System.Drawing.Point(12, 165)
        Me.lblInfoVar.Name = "lblInfoVar"
        Me.lblInfoVar.Size = New System.Drawing.Size(303, 44)
        Me.lblInfoVar.TabIndex = 30
        Me.lblInfoVar.Text = "La SCRITTURA NON e' attiva con la dimensione LONG_WIDE"
        Me.lblInfoVar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfoVar.Visible = False
        '
        'txtTestoHTML
        '
        Me.txtTestoHTML.Location = New System.Drawing.Point(340, 103)
        Me.txtTestoHTML.MaxLength = 40
        Me.txtTestoHTML.Name = "txtTestoHTML"
        Me.txtTestoHTML.Size = New System.Drawing.Size(263, 20)
        Me.txtTestoHTML.TabIndex = 13
        Me.txtTestoHTML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTestoHTML
        '
        Me.lblTestoHTML.AutoSize = False
        Me.lblTestoHTML.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTestoHTML.Location = New System.Drawing.Point(252, 103)
        Me.lblTestoHTML.Name = "lblTestoHTML"
        Me.lblTestoHTML.Size = New System.Drawing.Size(82, 21)
        Me.lblTestoHTML.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTestoHTML.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTestoHTML.TabIndex = 12
        Me.lblTestoHTML.Values.Text = "Testo :"
        '
        'btnSalvaComm
        '
        Me.btnSalvaComm.Location = New System.Drawing.Point(429, 71)
        Me.btnSalvaComm.Name = "btnSalvaComm"
        Me.btnSalvaComm.Size = New System.Drawing.Size(174, 24)
        Me.btnSalvaComm.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.TabIndex = 9
        Me.btnSalvaComm.Values.Image = CType(resources.GetObject("btnSalvaComm.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm.Values.Text = "Salva Commento [F5]"
        '
        'lblIndirizzoVar
        '
        Me.lblIndirizzoVar.AutoSize = False
        Me.lblIndirizzoVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzoVar.Location = New System.Drawing.Point(13, 13)
        Me.lblIndirizzoVar.Name = "lblIndirizzoVar"
        Me.lblIndirizzoVar.Size = New System.Drawing.Size(110, 21)
        Me.lblIndirizzoVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzoVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzoVar.TabIndex = 0
        Me.lblIndirizzoVar.Values.Image = CType(resources.GetObject("lblIndirizzoVar.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzoVar.Values.Text = "Indirizzo :"
        '
        'lblSimbolico
        '
        Me.lblSimbolico.AutoSize = False
        Me.lblSimbolico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolico.Location = New System.Drawing.Point(13, 43)
        Me.lblSimbolico.Name = "lblSimbolico"
        Me.lblSimbolico.Size = New System.Drawing.Size(110, 21)
        Me.lblSimbolico.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico.TabIndex = 4
        Me.lblSimbolico.Values.Image = CType(resources.GetObject("lblSimbolico.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico.Values.Text = "Simbolico : "
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(129, 73)
        Me.txtCommento.MaxLength = 40
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(294, 20)
        Me.txtCommento.TabIndex = 8
        Me.txtCommento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommento
        '
        Me.lblCommento.AutoSize = False
        Me.lblCommento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommento.Location = New System.Drawing.Point(13, 73)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(110, 21)
        Me.lblCommento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento.TabIndex = 7
        Me.lblCommento.Values.Image = CType(resources.GetObject("lblCommento.Values.Image"), System.Drawing.Image)
        Me.lblCommento.Values.Text = "Commento : "
        '
        'btnScriviSimb
        '
        Me.btnScriviSimb.Location = New System.Drawing.Point(429, 41)
        Me.btnScriviSimb.Name = "btnScriviSimb"
        Me.btnScriviSimb.Size = New System.Drawing.Size(174, 24)
        Me.btnScriviSimb.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.TabIndex = 6
        Me.btnScriviSimb.Values.Image = CType(resources.GetObject("btnScriviSimb.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb.Values.Text = "Scrivi Simbolico [F4]"
        '
        'btnSfogliaData
        '
        Me.btnSfogliaData.Location = New System.Drawing.Point(429, 11)
        Me.btnSfogliaData.Name = "btnSfogliaData"
        Me.btnSfogliaData.Size = New System.Drawing.Size(174, 24)
        Me.btnSfogliaData.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaData.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.TabIndex = 3
        Me.btnSfogliaData.Values.Image = CType(resources.GetObject("btnSfogliaData.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaData.Values.Text = "Sfoglia ... [F6]"
        '
        'cmbDimensione
        '
        Me.cmbDimensione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimensione.DropDownWidth = 194
        Me.cmbDimensione.Items.AddRange(New Object() {"WORD_WIDE", "LONG_WIDE"})
        Me.cmbDimensione.Location = New System.Drawing.Point(129, 133)
        Me.cmbDimensione.Name = "cmbDimensione"
        Me.cmbDimensione.Size = New System.Drawing.Size(114, 21)
        Me.cmbDimensione.TabIndex = 15
        '
        'lblDimensione
        '
        Me.lblDimensione.AutoSize = False
        Me.lblDimensione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDimensione.Location = New System.Drawing.Point(13, 133)
        Me.lblDimensione.Name = "lblDimensione"
        Me.lblDimensione.Size = New System.Drawing.Size(110, 21)
        Me.lblDimensione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDimensione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.TabIndex = 14
        Me.lblDimensione.Values.Text = "Dimensione :"
        '
        'cmbIndirizzoVar
        '
        Me.cmbIndirizzoVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndirizzoVar.DropDownWidth = 194
        Me.cmbIndirizzoVar.Location = New System.Drawing.Point(129, 13)
        Me.cmbIndirizzoVar.Name = "cmbIndirizzoVar"
        Me.cmbIndirizzoVar.Size = New System.Drawing.Size(205, 21)
        Me.cmbIndirizzoVar.TabIndex = 1
        '
        'cmbTipoVar
        '
        Me.cmbTipoVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoVar.DropDownWidth = 194
        Me.cmbTipoVar.Location = New System.Drawing.Point(129, 103)
        Me.cmbTipoVar.Name = "cmbTipoVar"
        Me.cmbTipoVar.Size = New System.Drawing.Size(114, 21)
        Me.cmbTipoVar.TabIndex = 11
        '
        'txtIndirizzoVar
        '
        Me.txtIndirizzoVar.Location = New System.Drawing.Point(340, 13)
        Me.txtIndirizzoVar.MaxLength = 5
        Me.txtIndirizzoVar.Name = "txtIndirizzoVar"
        Me.txtIndirizzoVar.Size = New System.Drawing.Size(83, 20)
        Me.txtIndirizzoVar.TabIndex = 2
        Me.txtIndirizzoVar.Text = "00"
        Me.txtIndirizzoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSimbolico
        '
        Me.txtSimbolico.Location = New System.Drawing.Point(129, 43)
        Me.txtSimbolico.MaxLength = 12
        Me.txtSimbolico.Name = "txtSimbolico"
        Me.txtSimbolico.Size = New System.Drawing.Size(294, 20)
        Me.txtSimbolico.TabIndex = 5
        Me.txtSimbolico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTipoVar
        '
        Me.lblTipoVar.AutoSize = False
        Me.lblTipoVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTipoVar.Location = New System.Drawing.Point(13, 103)
        Me.lblTipoVar.Name = "lblTipoVar"
        Me.lblTipoVar.Size = New System.Drawing.Size(110, 21)
        Me.lblTipoVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTipoVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipoVar.TabIndex = 10
        Me.lblTipoVar.Values.Text = "Tipo :"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(472, 165)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(131, 44)
        Me.btnAnnulla.TabIndex = 17
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla [ESC]"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(335, 165)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(131, 44)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmVarDebug
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(617, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelVarDebug)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVarDebug"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Variabile di Debug"
        CType(Me.PanelVarDebug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVarDebug.ResumeLayout(False)
        Me.PanelVarDebug.PerformLayout()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndirizzoVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelVarDebug As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere tutte le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub

    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSalvaComm As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblIndirizzoVar As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCommento As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnScriviSimb As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbDimensione As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblDimensione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbIndirizzoVar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbTipoVar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtIndirizzoVar As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSimbolico As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTipoVar As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVarExt As System.Windows.Forms.Label
    Friend WithEvents txtTestoHTML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTestoHTML As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblInfoVar As System.Windows.Forms.Label
End Class
