<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumTabHTML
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNumTabHTML))
        Me.PanelNumTabHTML = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.lblTabella_7 = New System.Windows.Forms.Label()
        Me.lblTabella_6 = New System.Windows.Forms.Label()
        Me.lblTabella_5 = New System.Windows.Forms.Label()
        Me.lblTabella_4 = New System.Windows.Forms.Label()
        Me.lblTabella_3 = New System.Windows.Forms.Label()
        Me.lblTabella_2 = New System.Windows.Forms.Label()
        Me.lblTabella_1 = New System.Windows.Forms.Label()
        Me.lblNumTabelle = New System.Windows.Forms.Label()
        Me.cmbNumTabelle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnModificaTab_7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModificaTab_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCrea = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblTabella_0 = New System.Windows.Forms.Label()
        CType(Me.PanelNumTabHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNumTabHTML.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelNumTabHTML
        '
        Me.PanelNumTabHTML.Controls.Add(Me.PicLogo)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_7)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_6)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_5)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_4)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_3)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_2)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_1)
        Me.PanelNumTabHTML.Controls.Add(Me.lblNumTabelle)
        Me.PanelNumTabHTML.Controls.Add(Me.cmbNumTabelle)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTitolo)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_7)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_6)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_5)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_4)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_3)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_2)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_1)
        Me.PanelNumTabHTML.Controls.Add(Me.btnModificaTab_0)
        Me.PanelNumTabHTML.Controls.Add(Me.btnEsci)
        Me.PanelNumTabHTML.Controls.Add(Me.btnCrea)
        Me.PanelNumTabHTML.Controls.Add(Me.lblTabella_0)
        Me.PanelNumTabHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNumTabHTML.Location = New System.Drawing.Point(0, 0)
        Me.PanelNumTabHTML.Name = "PanelNumTabHTML"
        Me.PanelNumTabHTML.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelNumTabHTML.Size = New System.Drawing.Size(526, 428)
        Me.PanelNumTabHTML.TabIndex = 0
        '
        'PicLogo
        '
        Me.PicLogo.BackColor = System.Drawing.Color.White
        Me.PicLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicLogo.Location = New System.Drawing.Point(550, 38)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(556, 131)
        Me.PicLogo.TabIndex = 221
        Me.PicLogo.TabStop = False
        Me.PicLogo.Visible = False
        '
        'lblTabella_7
        '
        Me.lblTabella_7.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_7.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_7.Image = CType(resources.GetObject("lblTabella_7.Image"), System.Drawing.Image)
        Me.lblTabella_7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_7.Location = New System.Drawing.Point(19, 309)
        Me.lblTabella_7.Name = "lblTabella_7"
        Me.lblTabella_7.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_7.TabIndex = 141
        Me.lblTabella_7.Text = "Tabella 8 : ..."
        Me.lblTabella_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella_6
        '
        Me.lblTabella_6.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_6.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_6.Image = CType(resources.GetObject("lblTabella_6.Image"), System.Drawing.Image)
        Me.lblTabella_6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_6.Location = New System.Drawing.Point(19, 275)
        Me.lblTabella_6.Name = "lblTabella_6"
        Me.lblTabella_6.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_6.TabIndex = 140
        Me.lblTabella_6.Text = "Tabella 7 : ..."
        Me.lblTabella_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella_5
        '
        Me.lblTabella_5.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_5.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_5.Image = CType(resources.GetObject("lblTabella_5.Image"), System.Drawing.Image)
        Me.lblTabella_5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_5.Location = New System.Drawing.Point(19, 241)
        Me.lblTabella_5.Name = "lblTabella_5"
        Me.lblTabella_5.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_5.TabIndex = 139
        Me.lblTabella_5.Text = "Tabella 6 : ..."
        Me.lblTabella_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella_4
        '
        Me.lblTabella_4.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_4.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_4.Image = CType(resources.GetObject("lblTabella_4.Image"), System.Drawing.Image)
        Me.lblTabella_4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_4.Location = New System.Drawing.Point(19, 207)
        Me.lblTabella_4.Name = "lblTabella_4"
        Me.lblTabella_4.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_4.TabIndex = 138
        Me.lblTabella_4.Text = "Tabella 5 : ..."
        Me.lblTabella_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella_3
        '
        Me.lblTabella_3.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_3.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_3.Image = CType(resources.GetObject("lblTabella_3.Image"), System.Drawing.Image)
        Me.lblTabella_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_3.Location = New System.Drawing.Point(19, 173)
        Me.lblTabella_3.Name = "lblTabella_3"
        Me.lblTabella_3.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_3.TabIndex = 137
        Me.lblTabella_3.Text = "Tabella 4 : ..."
        Me.lblTabella_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella_2
        '
        Me.lblTabella_2.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_2.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_2.Image = CType(resources.GetObject("lblTabella_2.Image"), System.Drawing.Image)
        Me.lblTabella_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_2.Location = New System.Drawing.Point(19, 139)
        Me.lblTabella_2.Name = "lblTabella_2"
        Me.lblTabella_2.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_2.TabIndex = 136
        Me.lblTabella_2.Text = "Tabella 3 : ..."
        Me.lblTabella_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella_1
        '
        Me.lblTabella_1.BackColor = System.Drawing.Color.LightGray
        Me.lblTabella_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_1.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_1.Image = CType(resources.GetObject("lblTabella_1.Image"), System.Drawing.Image)
        Me.lblTabella_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_1.Location = New System.Drawing.Point(19, 105)
        Me.lblTabella_1.Name = "lblTabella_1"
        Me.lblTabella_1.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_1.TabIndex = 135
        Me.lblTabella_1.Text = "Tabella 2 : ..."
        Me.lblTabella_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumTabelle
        '
        Me.lblNumTabelle.BackColor = System.Drawing.Color.Gold
        Me.lblNumTabelle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumTabelle.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumTabelle.ForeColor = System.Drawing.Color.Black
        Me.lblNumTabelle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumTabelle.Location = New System.Drawing.Point(115, 43)
        Me.lblNumTabelle.Name = "lblNumTabelle"
        Me.lblNumTabelle.Size = New System.Drawing.Size(179, 21)
        Me.lblNumTabelle.TabIndex = 133
        Me.lblNumTabelle.Text = "Numero di Tabelle HTML"
        Me.lblNumTabelle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbNumTabelle
        '
        Me.cmbNumTabelle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumTabelle.DropDownWidth = 340
        Me.cmbNumTabelle.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cmbNumTabelle.Location = New System.Drawing.Point(298, 43)
        Me.cmbNumTabelle.Name = "cmbNumTabelle"
        Me.cmbNumTabelle.Size = New System.Drawing.Size(113, 21)
        Me.cmbNumTabelle.TabIndex = 132
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(526, 36)
        Me.lblTitolo.TabIndex = 131
        Me.lblTitolo.Text = "Configurazione Pagine HTML"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnModificaTab_7
        '
        Me.btnModificaTab_7.Location = New System.Drawing.Point(395, 310)
        Me.btnModificaTab_7.Name = "btnModificaTab_7"
        Me.btnModificaTab_7.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_7.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_7.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_7.TabIndex = 130
        Me.btnModificaTab_7.Tag = "6"
        Me.btnModificaTab_7.Values.Image = CType(resources.GetObject("btnModificaTab_7.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_7.Values.Text = "Modifica [F8]"
        '
        'btnModificaTab_6
        '
        Me.btnModificaTab_6.Location = New System.Drawing.Point(395, 276)
        Me.btnModificaTab_6.Name = "btnModificaTab_6"
        Me.btnModificaTab_6.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_6.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_6.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_6.TabIndex = 129
        Me.btnModificaTab_6.Tag = "6"
        Me.btnModificaTab_6.Values.Image = CType(resources.GetObject("btnModificaTab_6.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_6.Values.Text = "Modifica [F7]"
        '
        'btnModificaTab_5
        '
        Me.btnModificaTab_5.Location = New System.Drawing.Point(395, 242)
        Me.btnModificaTab_5.Name = "btnModificaTab_5"
        Me.btnModificaTab_5.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_5.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_5.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_5.TabIndex = 128
        Me.btnModificaTab_5.Tag = "5"
        Me.btnModificaTab_5.Values.Image = CType(resources.GetObject("btnModificaTab_5.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_5.Values.Text = "Modifica [F6]"
        '
        'btnModificaTab_4
        '
        Me.btnModificaTab_4.Location = New System.Drawing.Point(395, 208)
        Me.btnModificaTab_4.Name = "btnModificaTab_4"
        Me.btnModificaTab_4.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_4.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_4.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_4.TabIndex = 127
        Me.btnModificaTab_4.Tag = "4"
        Me.btnModificaTab_4.Values.Image = CType(resources.GetObject("btnModificaTab_4.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_4.Values.Text = "Modifica [F5]"
        '
        'btnModificaTab_3
        '
        Me.btnModificaTab_3.Location = New System.Drawing.Point(395, 174)
        Me.btnModificaTab_3.Name = "btnModificaTab_3"
        Me.btnModificaTab_3.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_3.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_3.TabIndex = 126
        Me.btnModificaTab_3.Tag = "3"
        Me.btnModificaTab_3.Values.Image = CType(resources.GetObject("btnModificaTab_3.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_3.Values.Text = "Modifica [F4]"
        '
        'btnModificaTab_2
        '
        Me.btnModificaTab_2.Location = New System.Drawing.Point(395, 140)
        Me.btnModificaTab_2.Name = "btnModificaTab_2"
        Me.btnModificaTab_2.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_2.TabIndex = 125
        Me.btnModificaTab_2.Tag = "2"
        Me.btnModificaTab_2.Values.Image = CType(resources.GetObject("btnModificaTab_2.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_2.Values.Text = "Modifica [F3]"
        '
        'btnModificaTab_1
        '
        Me.btnModificaTab_1.Location = New System.Drawing.Point(395, 106)
        Me.btnModificaTab_1.Name = "btnModificaTab_1"
        Me.btnModificaTab_1.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_1.TabIndex = 124
        Me.btnModificaTab_1.Tag = "1"
        Me.btnModificaTab_1.Values.Image = CType(resources.GetObject("btnModificaTab_1.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_1.Values.Text = "Modifica [F2]"
        '
        'btnModificaTab_0
        '
        Me.btnModificaTab_0.Location = New System.Drawing.Point(395, 72)
        Me.btnModificaTab_0.Name = "btnModificaTab_0"
        Me.btnModificaTab_0.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTab_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTab_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTab_0.TabIndex = 123
        Me.btnModificaTab_0.Tag = "0"
        Me.btnModificaTab_0.Values.Image = CType(resources.GetObject("btnModificaTab_0.Values.Image"), System.Drawing.Image)
        Me.btnModificaTab_0.Values.Text = "Modifica [F1]"
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(266, 342)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 77)
        Me.btnEsci.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnEsci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEsci.TabIndex = 10
        Me.btnEsci.Values.ExtraText = "Esci"
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "[ESC]"
        '
        'btnCrea
        '
        Me.btnCrea.Location = New System.Drawing.Point(130, 342)
        Me.btnCrea.Name = "btnCrea"
        Me.btnCrea.Size = New System.Drawing.Size(130, 77)
        Me.btnCrea.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCrea.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCrea.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCrea.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCrea.TabIndex = 9
        Me.btnCrea.Values.ExtraText = "Crea Pagine HTML"
        Me.btnCrea.Values.Image = CType(resources.GetObject("btnCrea.Values.Image"), System.Drawing.Image)
        Me.btnCrea.Values.Text = "[ENTER]"
        '
        'lblTabella_0
        '
        Me.lblTabella_0.BackColor = System.Drawing.Color.Lime
        Me.lblTabella_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabella_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella_0.ForeColor = System.Drawing.Color.Black
        Me.lblTabella_0.Image = CType(resources.GetObject("lblTabella_0.Image"), System.Drawing.Image)
        Me.lblTabella_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella_0.Location = New System.Drawing.Point(19, 71)
        Me.lblTabella_0.Name = "lblTabella_0"
        Me.lblTabella_0.Size = New System.Drawing.Size(360, 26)
        Me.lblTabella_0.TabIndex = 134
        Me.lblTabella_0.Text = "Tabella 1 : ..."
        Me.lblTabella_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmNumTabHTML
        '
        Me.AcceptButton = Me.btnCrea
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(526, 428)
        Me.Controls.Add(Me.PanelNumTabHTML)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNumTabHTML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crea Pagine HTML"
        CType(Me.PanelNumTabHTML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNumTabHTML.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelNumTabHTML As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents btnCrea As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTab_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Private WithEvents lblNumTabelle As System.Windows.Forms.Label
    Friend WithEvents cmbNumTabelle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents lblTabella_7 As System.Windows.Forms.Label
    Private WithEvents lblTabella_6 As System.Windows.Forms.Label
    Private WithEvents lblTabella_5 As System.Windows.Forms.Label
    Private WithEvents lblTabella_4 As System.Windows.Forms.Label
    Private WithEvents lblTabella_3 As System.Windows.Forms.Label
    Private WithEvents lblTabella_2 As System.Windows.Forms.Label
    Private WithEvents lblTabella_1 As System.Windows.Forms.Label
    Private WithEvents lblTabella_0 As System.Windows.Forms.Label
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox

End Class
