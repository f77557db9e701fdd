<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFIFO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFIFO))
        Me.PanelFIFO = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.GroupBoxWS_Setup = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtDimFIFO_S = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDimFIFO_S = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIniDATA_S = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIniDATA_S = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxWF_Setup = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblFifo_1 = New System.Windows.Forms.Label()
        Me.txtDimFIFO_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDimFIFO_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIniDATA_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIniDATA_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtDimFIFO_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDimFIFO_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIniDATA_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIniDATA_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblFifo_0 = New System.Windows.Forms.Label()
        CType(Me.PanelFIFO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFIFO.SuspendLayout()
        CType(Me.GroupBoxWS_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxWS_Setup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxWS_Setup.Panel.SuspendLayout()
        Me.GroupBoxWS_Setup.SuspendLayout()
        CType(Me.GroupBoxWF_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxWF_Setup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxWF_Setup.Panel.SuspendLayout()
        Me.GroupBoxWF_Setup.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFIFO
        '
        Me.PanelFIFO.Controls.Add(Me.lblTitolo)
        Me.PanelFIFO.Controls.Add(Me.GroupBoxWS_Setup)
        Me.PanelFIFO.Controls.Add(Me.btnAnnulla)
        Me.PanelFIFO.Controls.Add(Me.btnOK)
        Me.PanelFIFO.Controls.Add(Me.GroupBoxWF_Setup)
        Me.PanelFIFO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFIFO.Location = New System.Drawing.Point(0, 0)
        Me.PanelFIFO.Name = "PanelFIFO"
        Me.PanelFIFO.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelFIFO.Size = New System.Drawing.Size(521, 225)
        Me.PanelFIFO.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(521, 28)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Impostazione Parametri FIFO"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxWS_Setup
        '
        Me.GroupBoxWS_Setup.Location = New System.Drawing.Point(264, 31)
        Me.GroupBoxWS_Setup.Name = "GroupBoxWS_Setup"
        '
        'GroupBoxWS_Setup.Panel
        '
        Me.GroupBoxWS_Setup.Panel.Controls.Add(Me.txtDimFIFO_S)
        Me.GroupBoxWS_Setup.Panel.Controls.Add(Me.lblDimFIFO_S)
        Me.GroupBoxWS_Setup.Panel.Controls.Add(Me.lblIniDATA_S)
        Me.GroupBoxWS_Setup.Panel.Controls.Add(Me.txtIniDATA_S)
        Me.GroupBoxWS_Setup.Size = New System.Drawing.Size(245, 82)
        Me.GroupBoxWS_Setup.TabIndex = 2
        Me.GroupBoxWS_Setup.Text = "WS Setup"
        Me.GroupBoxWS_Setup.Values.Heading = "WS Setup"
        Me.GroupBoxWS_Setup.Values.Image = CType(resources.GetObject("GroupBoxWS_Setup.Values.Image"), System.Drawing.Image)
        '
        'txtDimFIFO_S
        '
        Me.txtDimFIFO_S.Location = New System.Drawing.Point(163, 31)
        Me.txtDimFIFO_S.MaxLength = 5
        Me.txtDimFIFO_S.Name = "txtDimFIFO_S"
        Me.txtDimFIFO_S.Size = New System.Drawing.Size(69, 20)
        Me.txtDimFIFO_S.TabIndex = 3
        Me.txtDimFIFO_S.Text = "0"
        Me.txtDimFIFO_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDimFIFO_S
        '
        Me.lblDimFIFO_S.AutoSize = False
        Me.lblDimFIFO_S.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblDimFIFO_S.Location = New System.Drawing.Point(3, 30)
        Me.lblDimFIFO_S.Name = "lblDimFIFO_S"
        Me.lblDimFIFO_S.Size = New System.Drawing.Size(154, 21)
        Me.lblDimFIFO_S.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimFIFO_S.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimFIFO_S.TabIndex = 2
        Me.lblDimFIFO_S.Values.Text = "Dimensione FIFO :"
        '
        'lblIniDATA_S
        '
        Me.lblIniDATA_S.AutoSize = False
        Me.lblIniDATA_S.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblIniDATA_S.Location = New System.Drawing.Point(3, 3)
        Me.lblIniDATA_S.Name = "lblIniDATA_S"
        Me.lblIniDATA_S.Size = New System.Drawing.Size(154, 21)
        Me.lblIniDATA_S.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIniDATA_S.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIniDATA_S.TabIndex = 0
        Me.lblIniDATA_S.Values.Text = "Indirizzo Iniziale : DATA"
        '
        'txtIniDATA_S
        '
        Me.txtIniDATA_S.Location = New System.Drawing.Point(163, 5)
        Me.txtIniDATA_S.MaxLength = 5
        Me.txtIniDATA_S.Name = "txtIniDATA_S"
        Me.txtIniDATA_S.Size = New System.Drawing.Size(69, 20)
        Me.txtIniDATA_S.TabIndex = 1
        Me.txtIniDATA_S.Text = "0"
        Me.txtIniDATA_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(415, 170)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(315, 170)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'GroupBoxWF_Setup
        '
        Me.GroupBoxWF_Setup.Location = New System.Drawing.Point(12, 31)
        Me.GroupBoxWF_Setup.Name = "GroupBoxWF_Setup"
        '
        'GroupBoxWF_Setup.Panel
        '
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.lblFifo_1)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.txtDimFIFO_1)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.lblDimFIFO_1)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.lblIniDATA_1)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.txtIniDATA_1)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.txtDimFIFO_0)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.lblDimFIFO_0)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.lblIniDATA_0)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.txtIniDATA_0)
        Me.GroupBoxWF_Setup.Panel.Controls.Add(Me.lblFifo_0)
        Me.GroupBoxWF_Setup.Size = New System.Drawing.Size(245, 183)
        Me.GroupBoxWF_Setup.TabIndex = 1
        Me.GroupBoxWF_Setup.Text = "WF Setup"
        Me.GroupBoxWF_Setup.Values.Heading = "WF Setup"
        Me.GroupBoxWF_Setup.Values.Image = CType(resources.GetObject("GroupBoxWF_Setup.Values.Image"), System.Drawing.Image)
        '
        'lblFifo_1
        '
        Me.lblFifo_1.BackColor = System.Drawing.Color.Yellow
        Me.lblFifo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFifo_1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFifo_1.ForeColor = System.Drawing.Color.Black
        Me.lblFifo_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFifo_1.Location = New System.Drawing.Point(0, 84)
        Me.lblFifo_1.Name = "lblFifo_1"
        Me.lblFifo_1.Size = New System.Drawing.Size(241, 23)
        Me.lblFifo_1.TabIndex = 9
        Me.lblFifo_1.Text = "Parametri FIFO n. 1"
        Me.lblFifo_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDimFIFO_1
        '
        Me.txtDimFIFO_1.Location = New System.Drawing.Point(163, 136)
        Me.txtDimFIFO_1.MaxLength = 5
        Me.txtDimFIFO_1.Name = "txtDimFIFO_1"
        Me.txtDimFIFO_1.Size = New System.Drawing.Size(69, 20)
        Me.txtDimFIFO_1.TabIndex = 7
        Me.txtDimFIFO_1.Text = "0"
        Me.txtDimFIFO_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDimFIFO_1
        '
        Me.lblDimFIFO_1.AutoSize = False
        Me.lblDimFIFO_1.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblDimFIFO_1.Location = New System.Drawing.Point(3, 135)
        Me.lblDimFIFO_1.Name = "lblDimFIFO_1"
        Me.lblDimFIFO_1.Size = New System.Drawing.Size(154, 21)
        Me.lblDimFIFO_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimFIFO_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimFIFO_1.TabIndex = 6
        Me.lblDimFIFO_1.Values.Text = "Dimensione FIFO :"
        '
        'lblIniDATA_1
        '
        Me.lblIniDATA_1.AutoSize = False
        Me.lblIniDATA_1.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblIniDATA_1.Location = New System.Drawing.Point(3, 108)
        Me.lblIniDATA_1.Name = "lblIniDATA_1"
        Me.lblIniDATA_1.Size = New System.Drawing.Size(154, 21)
        Me.lblIniDATA_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIniDATA_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIniDATA_1.TabIndex = 4
        Me.lblIniDATA_1.Values.Text = "Indirizzo Iniziale : DATA"
        '
        'txtIniDATA_1
        '
        Me.txtIniDATA_1.Location = New System.Drawing.Point(163, 110)
        Me.txtIniDATA_1.MaxLength = 5
        Me.txtIniDATA_1.Name = "txtIniDATA_1"
        Me.txtIniDATA_1.Size = New System.Drawing.Size(69, 20)
        Me.txtIniDATA_1.TabIndex = 5
        Me.txtIniDATA_1.Text = "0"
        Me.txtIniDATA_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDimFIFO_0
        '
        Me.txtDimFIFO_0.Location = New System.Drawing.Point(163, 54)
        Me.txtDimFIFO_0.MaxLength = 5
        Me.txtDimFIFO_0.Name = "txtDimFIFO_0"
        Me.txtDimFIFO_0.Size = New System.Drawing.Size(69, 20)
        Me.txtDimFIFO_0.TabIndex = 3
        Me.txtDimFIFO_0.Text = "0"
        Me.txtDimFIFO_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDimFIFO_0
        '
        Me.lblDimFIFO_0.AutoSize = False
        Me.lblDimFIFO_0.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblDimFIFO_0.Location = New System.Drawing.Point(3, 53)
        Me.lblDimFIFO_0.Name = "lblDimFIFO_0"
        Me.lblDimFIFO_0.Size = New System.Drawing.Size(154, 21)
        Me.lblDimFIFO_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimFIFO_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimFIFO_0.TabIndex = 2
        Me.lblDimFIFO_0.Values.Text = "Dimensione FIFO :"
        '
        'lblIniDATA_0
        '
        Me.lblIniDATA_0.AutoSize = False
        Me.lblIniDATA_0.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblIniDATA_0.Location = New System.Drawing.Point(3, 26)
        Me.lblIniDATA_0.Name = "lblIniDATA_0"
        Me.lblIniDATA_0.Size = New System.Drawing.Size(154, 21)
        Me.lblIniDATA_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIniDATA_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIniDATA_0.TabIndex = 0
        Me.lblIniDATA_0.Values.Text = "Indirizzo Iniziale : DATA"
        '
        'txtIniDATA_0
        '
        Me.txtIniDATA_0.Location = New System.Drawing.Point(163, 27)
        Me.txtIniDATA_0.MaxLength = 5
        Me.txtIniDATA_0.Name = "txtIniDATA_0"
        Me.txtIniDATA_0.Size = New System.Drawing.Size(69, 20)
        Me.txtIniDATA_0.TabIndex = 1
        Me.txtIniDATA_0.Text = "0"
        Me.txtIniDATA_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFifo_0
        '
        Me.lblFifo_0.BackColor = System.Drawing.Color.Yellow
        Me.lblFifo_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFifo_0.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFifo_0.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFifo_0.ForeColor = System.Drawing.Color.Black
        Me.lblFifo_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFifo_0.Location = New System.Drawing.Point(0, 0)
        Me.lblFifo_0.Name = "lblFifo_0"
        Me.lblFifo_0.Size = New System.Drawing.Size(241, 23)
        Me.lblFifo_0.TabIndex = 8
        Me.lblFifo_0.Text = "Parametri FIFO n. 0"
        Me.lblFifo_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmFIFO
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(521, 225)
        Me.Controls.Add(Me.PanelFIFO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFIFO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametri FIFO"
        CType(Me.PanelFIFO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFIFO.ResumeLayout(False)
        CType(Me.GroupBoxWS_Setup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWS_Setup.Panel.ResumeLayout(False)
        Me.GroupBoxWS_Setup.Panel.PerformLayout()
        CType(Me.GroupBoxWS_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWS_Setup.ResumeLayout(False)
        CType(Me.GroupBoxWF_Setup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWF_Setup.Panel.ResumeLayout(False)
        Me.GroupBoxWF_Setup.Panel.PerformLayout()
        CType(Me.GroupBoxWF_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWF_Setup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFIFO As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents GroupBoxWF_Setup As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtDimFIFO_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDimFIFO_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIniDATA_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIniDATA_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBoxWS_Setup As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtDimFIFO_S As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDimFIFO_S As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIniDATA_S As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIniDATA_S As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents txtDimFIFO_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDimFIFO_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIniDATA_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIniDATA_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblFifo_0 As System.Windows.Forms.Label
    Private WithEvents lblFifo_1 As System.Windows.Forms.Label
End Class
