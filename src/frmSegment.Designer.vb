<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSegment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSegment))
        Me.PanelSegment = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Panel4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.CheckedListBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
        Me.Panel3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtDATA = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbLedPeriodiNO = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbLedPeriodiSI = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Panel2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.rbConsecutiviNO = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbConsecutiviSI = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.rbButtonsF09F12 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbButtonsF10F11 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        CType(Me.PanelSegment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegment.SuspendLayout()
        CType(Me.Panel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.Panel.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.Panel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSegment
        '
        Me.PanelSegment.Controls.Add(Me.btnAnnulla)
        Me.PanelSegment.Controls.Add(Me.btnOK)
        Me.PanelSegment.Controls.Add(Me.Panel4)
        Me.PanelSegment.Controls.Add(Me.Panel3)
        Me.PanelSegment.Controls.Add(Me.Panel2)
        Me.PanelSegment.Controls.Add(Me.Panel1)
        Me.PanelSegment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSegment.Location = New System.Drawing.Point(0, 0)
        Me.PanelSegment.Name = "PanelSegment"
        Me.PanelSegment.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelSegment.Size = New System.Drawing.Size(596, 319)
        Me.PanelSegment.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(490, 263)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 107
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(390, 263)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 106
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(336, 12)
        Me.Panel4.Name = "Panel4"
        '
        'Panel4.Panel
        '
        Me.Panel4.Panel.Controls.Add(Me.CheckedListBox)
        Me.Panel4.Size = New System.Drawing.Size(248, 242)
        Me.Panel4.TabIndex = 3
        Me.Panel4.Text = "Selezionare i SEGMENTI da evidenziare :"
        Me.Panel4.Values.Heading = "Selezionare i SEGMENTI da evidenziare :"
        '
        'CheckedListBox
        '
        Me.CheckedListBox.CheckOnClick = True
        Me.CheckedListBox.Location = New System.Drawing.Point(3, 3)
        Me.CheckedListBox.Name = "CheckedListBox"
        Me.CheckedListBox.Size = New System.Drawing.Size(238, 212)
        Me.CheckedListBox.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(12, 198)
        Me.Panel3.Name = "Panel3"
        '
        'Panel3.Panel
        '
        Me.Panel3.Panel.Controls.Add(Me.txtDATA)
        Me.Panel3.Panel.Controls.Add(Me.lblDATA)
        Me.Panel3.Panel.Controls.Add(Me.lblTitolo)
        Me.Panel3.Panel.Controls.Add(Me.rbLedPeriodiNO)
        Me.Panel3.Panel.Controls.Add(Me.rbLedPeriodiSI)
        Me.Panel3.Size = New System.Drawing.Size(318, 109)
        Me.Panel3.TabIndex = 2
        Me.Panel3.Text = "Scegliere se abilitare la Gestione dei LED dei Periodi :"
        Me.Panel3.Values.Heading = "Scegliere se abilitare la Gestione dei LED dei Periodi :"
        '
        'txtDATA
        '
        Me.txtDATA.Location = New System.Drawing.Point(232, 63)
        Me.txtDATA.MaxLength = 5
        Me.txtDATA.Name = "txtDATA"
        Me.txtDATA.Size = New System.Drawing.Size(66, 20)
        Me.txtDATA.TabIndex = 155
        Me.txtDATA.Text = "00"
        Me.txtDATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDATA
        '
        Me.lblDATA.AutoSize = False
        Me.lblDATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDATA.Location = New System.Drawing.Point(177, 63)
        Me.lblDATA.Name = "lblDATA"
        Me.lblDATA.Size = New System.Drawing.Size(49, 21)
        Me.lblDATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATA.TabIndex = 154
        Me.lblDATA.Values.Text = "DATA"
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTitolo.Location = New System.Drawing.Point(3, 63)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(168, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 153
        Me.lblTitolo.Values.Text = "Indirizzo Periodi Abilitati :"
        '
        'rbLedPeriodiNO
        '
        Me.rbLedPeriodiNO.AutoSize = False
        Me.rbLedPeriodiNO.Checked = True
        Me.rbLedPeriodiNO.Images.CheckedNormal = CType(resources.GetObject("rbLedPeriodiNO.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbLedPeriodiNO.Images.CheckedPressed = CType(resources.GetObject("rbLedPeriodiNO.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbLedPeriodiNO.Images.CheckedTracking = CType(resources.GetObject("rbLedPeriodiNO.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbLedPeriodiNO.Images.UncheckedNormal = CType(resources.GetObject("rbLedPeriodiNO.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbLedPeriodiNO.Images.UncheckedPressed = CType(resources.GetObject("rbLedPeriodiNO.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbLedPeriodiNO.Images.UncheckedTracking = CType(resources.GetObject("rbLedPeriodiNO.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbLedPeriodiNO.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbLedPeriodiNO.Location = New System.Drawing.Point(57, 5)
        Me.rbLedPeriodiNO.Name = "rbLedPeriodiNO"
        Me.rbLedPeriodiNO.Size = New System.Drawing.Size(169, 29)
        Me.rbLedPeriodiNO.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbLedPeriodiNO.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbLedPeriodiNO.TabIndex = 108
        Me.rbLedPeriodiNO.Tag = "0"
        Me.rbLedPeriodiNO.Values.Text = "NO"
        '
        'rbLedPeriodiSI
        '
        Me.rbLedPeriodiSI.AutoSize = False
        Me.rbLedPeriodiSI.Images.CheckedNormal = CType(resources.GetObject("rbLedPeriodiSI.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbLedPeriodiSI.Images.CheckedPressed = CType(resources.GetObject("rbLedPeriodiSI.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbLedPeriodiSI.Images.CheckedTracking = CType(resources.GetObject("rbLedPeriodiSI.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbLedPeriodiSI.Images.UncheckedNormal = CType(resources.GetObject("rbLedPeriodiSI.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbLedPeriodiSI.Images.UncheckedPressed = CType(resources.GetObject("rbLedPeriodiSI.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbLedPeriodiSI.Images.UncheckedTracking = CType(resources.GetObject("rbLedPeriodiSI.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbLedPeriodiSI.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbLedPeriodiSI.Location = New System.Drawing.Point(57, 33)
        Me.rbLedPeriodiSI.Name = "rbLedPeriodiSI"
        Me.rbLedPeriodiSI.Size = New System.Drawing.Size(169, 29)
        Me.rbLedPeriodiSI.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbLedPeriodiSI.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbLedPeriodiSI.TabIndex = 107
        Me.rbLedPeriodiSI.Tag = "1"
        Me.rbLedPeriodiSI.Values.Text = "SI"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(12, 105)
        Me.Panel2.Name = "Panel2"
        '
        'Panel2.Panel
        '
        Me.Panel2.Panel.Controls.Add(Me.rbConsecutiviNO)
        Me.Panel2.Panel.Controls.Add(Me.rbConsecutiviSI)
        Me.Panel2.Size = New System.Drawing.Size(318, 87)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Text = "Scegliere se i SEGMENTI devono essere consecutivi :"
        Me.Panel2.Values.Heading = "Scegliere se i SEGMENTI devono essere consecutivi :"
        '
        'rbConsecutiviNO
        '
        Me.rbConsecutiviNO.AutoSize = False
        Me.rbConsecutiviNO.Checked = True
        Me.rbConsecutiviNO.Images.CheckedNormal = CType(resources.GetObject("rbConsecutiviNO.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbConsecutiviNO.Images.CheckedPressed = CType(resources.GetObject("rbConsecutiviNO.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbConsecutiviNO.Images.CheckedTracking = CType(resources.GetObject("rbConsecutiviNO.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbConsecutiviNO.Images.UncheckedNormal = CType(resources.GetObject("rbConsecutiviNO.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbConsecutiviNO.Images.UncheckedPressed = CType(resources.GetObject("rbConsecutiviNO.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbConsecutiviNO.Images.UncheckedTracking = CType(resources.GetObject("rbConsecutiviNO.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbConsecutiviNO.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbConsecutiviNO.Location = New System.Drawing.Point(57, 3)
        Me.rbConsecutiviNO.Name = "rbConsecutiviNO"
        Me.rbConsecutiviNO.Size = New System.Drawing.Size(169, 29)
        Me.rbConsecutiviNO.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbConsecutiviNO.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbConsecutiviNO.TabIndex = 108
        Me.rbConsecutiviNO.Tag = "0"
        Me.rbConsecutiviNO.Values.Text = "NO"
        '
        'rbConsecutiviSI
        '
        Me.rbConsecutiviSI.AutoSize = False
        Me.rbConsecutiviSI.Images.CheckedNormal = CType(resources.GetObject("rbConsecutiviSI.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbConsecutiviSI.Images.CheckedPressed = CType(resources.GetObject("rbConsecutiviSI.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbConsecutiviSI.Images.CheckedTracking = CType(resources.GetObject("rbConsecutiviSI.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbConsecutiviSI.Images.UncheckedNormal = CType(resources.GetObject("rbConsecutiviSI.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbConsecutiviSI.Images.UncheckedPressed = CType(resources.GetObject("rbConsecutiviSI.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbConsecutiviSI.Images.UncheckedTracking = CType(resources.GetObject("rbConsecutiviSI.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbConsecutiviSI.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbConsecutiviSI.Location = New System.Drawing.Point(57, 31)
        Me.rbConsecutiviSI.Name = "rbConsecutiviSI"
        Me.rbConsecutiviSI.Size = New System.Drawing.Size(169, 29)
        Me.rbConsecutiviSI.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbConsecutiviSI.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbConsecutiviSI.TabIndex = 107
        Me.rbConsecutiviSI.Tag = "1"
        Me.rbConsecutiviSI.Values.Text = "SI"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        '
        'Panel1.Panel
        '
        Me.Panel1.Panel.Controls.Add(Me.rbButtonsF09F12)
        Me.Panel1.Panel.Controls.Add(Me.rbButtonsF10F11)
        Me.Panel1.Size = New System.Drawing.Size(318, 87)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Text = "Selezionare quali pulsanti usare come ON-OFF :"
        Me.Panel1.Values.Heading = "Selezionare quali pulsanti usare come ON-OFF :"
        '
        'rbButtonsF09F12
        '
        Me.rbButtonsF09F12.AutoSize = False
        Me.rbButtonsF09F12.Checked = True
        Me.rbButtonsF09F12.Images.CheckedNormal = CType(resources.GetObject("rbButtonsF09F12.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbButtonsF09F12.Images.CheckedPressed = CType(resources.GetObject("rbButtonsF09F12.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbButtonsF09F12.Images.CheckedTracking = CType(resources.GetObject("rbButtonsF09F12.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbButtonsF09F12.Images.UncheckedNormal = CType(resources.GetObject("rbButtonsF09F12.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbButtonsF09F12.Images.UncheckedPressed = CType(resources.GetObject("rbButtonsF09F12.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbButtonsF09F12.Images.UncheckedTracking = CType(resources.GetObject("rbButtonsF09F12.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbButtonsF09F12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbButtonsF09F12.Location = New System.Drawing.Point(57, 3)
        Me.rbButtonsF09F12.Name = "rbButtonsF09F12"
        Me.rbButtonsF09F12.Size = New System.Drawing.Size(169, 29)
        Me.rbButtonsF09F12.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbButtonsF09F12.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbButtonsF09F12.TabIndex = 108
        Me.rbButtonsF09F12.Tag = "0"
        Me.rbButtonsF09F12.Values.Text = "ON = F 9 / OFF = F12"
        '
        'rbButtonsF10F11
        '
        Me.rbButtonsF10F11.AutoSize = False
        Me.rbButtonsF10F11.Images.CheckedNormal = CType(resources.GetObject("rbButtonsF10F11.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbButtonsF10F11.Images.CheckedPressed = CType(resources.GetObject("rbButtonsF10F11.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbButtonsF10F11.Images.CheckedTracking = CType(resources.GetObject("rbButtonsF10F11.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbButtonsF10F11.Images.UncheckedNormal = CType(resources.GetObject("rbButtonsF10F11.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbButtonsF10F11.Images.UncheckedPressed = CType(resources.GetObject("rbButtonsF10F11.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbButtonsF10F11.Images.UncheckedTracking = CType(resources.GetObject("rbButtonsF10F11.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbButtonsF10F11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbButtonsF10F11.Location = New System.Drawing.Point(57, 31)
        Me.rbButtonsF10F11.Name = "rbButtonsF10F11"
        Me.rbButtonsF10F11.Size = New System.Drawing.Size(169, 29)
        Me.rbButtonsF10F11.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbButtonsF10F11.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbButtonsF10F11.TabIndex = 107
        Me.rbButtonsF10F11.Tag = "1"
        Me.rbButtonsF10F11.Values.Text = "ON = F10 / OFF = F11"
        '
        'frmSegment
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(596, 319)
        Me.Controls.Add(Me.PanelSegment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSegment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Macro SEGMENT"
        CType(Me.PanelSegment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegment.ResumeLayout(False)
        CType(Me.Panel4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.Panel.ResumeLayout(False)
        CType(Me.Panel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.Panel3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.Panel.ResumeLayout(False)
        Me.Panel3.Panel.PerformLayout()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.Panel2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.Panel.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.Panel1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.Panel.ResumeLayout(False)
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSegment As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

        '
        ' Add any constructor code after InitializeComponent() call.
        '
    End Sub
    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbButtonsF09F12 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbButtonsF10F11 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Panel2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbConsecutiviNO As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbConsecutiviSI As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Panel3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbLedPeriodiNO As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbLedPeriodiSI As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtDATA As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CheckedListBox As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
End Class
