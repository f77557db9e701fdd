Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeekProgs
    Inherits KryptonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWeekProgs))
        Me.PanelWeekProgs = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnCaricaValori = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblEnaWeekProg = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMinutiFinali = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbMinutiIniziali = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblDow = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEnaWeekProg = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.btnInvia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbWeekProg = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblDuePunti4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbOraFinale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbOraIniziale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblOraFinale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblOraIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CheckButtonDomenica = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonSabato = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonVenerdi = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonGiovedi = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonMercoledi = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonMartedi = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.CheckButtonLunedi = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblTitolo = New System.Windows.Forms.Label()
        CType(Me.PanelWeekProgs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWeekProgs.SuspendLayout()
        CType(Me.cmbMinutiFinali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMinutiIniziali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWeekProg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOraFinale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOraIniziale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelWeekProgs
        '
        Me.PanelWeekProgs.Controls.Add(Me.btnCaricaValori)
        Me.PanelWeekProgs.Controls.Add(Me.lblEnaWeekProg)
        Me.PanelWeekProgs.Controls.Add(Me.cmbMinutiFinali)
        Me.PanelWeekProgs.Controls.Add(Me.cmbMinutiIniziali)
        Me.PanelWeekProgs.Controls.Add(Me.lblDow)
        Me.PanelWeekProgs.Controls.Add(Me.chkEnaWeekProg)
        Me.PanelWeekProgs.Controls.Add(Me.btnInvia)
        Me.PanelWeekProgs.Controls.Add(Me.cmbWeekProg)
        Me.PanelWeekProgs.Controls.Add(Me.lblDuePunti4)
        Me.PanelWeekProgs.Controls.Add(Me.lblDuePunti3)
        Me.PanelWeekProgs.Controls.Add(Me.lblDuePunti2)
        Me.PanelWeekProgs.Controls.Add(Me.lblDuePunti1)
        Me.PanelWeekProgs.Controls.Add(Me.cmbOraFinale)
        Me.PanelWeekProgs.Controls.Add(Me.cmbOraIniziale)
        Me.PanelWeekProgs.Controls.Add(Me.lblOraFinale)
        Me.PanelWeekProgs.Controls.Add(Me.lblOraIniziale)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonDomenica)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonSabato)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonVenerdi)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonGiovedi)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonMercoledi)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonMartedi)
        Me.PanelWeekProgs.Controls.Add(Me.CheckButtonLunedi)
        Me.PanelWeekProgs.Controls.Add(Me.btnAnnulla)
        Me.PanelWeekProgs.Controls.Add(Me.btnOK)
        Me.PanelWeekProgs.Controls.Add(Me.lblTitolo)
        Me.PanelWeekProgs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWeekProgs.Location = New System.Drawing.Point(0, 0)
        Me.PanelWeekProgs.Name = "PanelWeekProgs"
        Me.PanelWeekProgs.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLayoutGrid
        Me.PanelWeekProgs.Size = New System.Drawing.Size(431, 389)
        Me.PanelWeekProgs.TabIndex = 0
        '
        'btnCaricaValori
        '
        Me.btnCaricaValori.Location = New System.Drawing.Point(223, 122)
        Me.btnCaricaValori.Name = "btnCaricaValori"
        Me.btnCaricaValori.Size = New System.Drawing.Size(194, 30)
        Me.btnCaricaValori.TabIndex = 137
        Me.btnCaricaValori.Values.Image = CType(resources.GetObject("btnCaricaValori.Values.Image"), System.Drawing.Image)
        Me.btnCaricaValori.Values.Text = "Carica Valori dal PLC"
        '
        'lblEnaWeekProg
        '
        Me.lblEnaWeekProg.AutoSize = False
        Me.lblEnaWeekProg.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblEnaWeekProg.Location = New System.Drawing.Point(12, 48)
        Me.lblEnaWeekProg.Name = "lblEnaWeekProg"
        Me.lblEnaWeekProg.Size = New System.Drawing.Size(386, 23)
        Me.lblEnaWeekProg.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblEnaWeekProg.TabIndex = 136
        Me.lblEnaWeekProg.Values.Image = My.Resources.Resources.Info16
        Me.lblEnaWeekProg.Values.Text = "Abilitazione Programmatore Settimanale selezionato : SYS.xx"
        '
        'cmbMinutiFinali
        '
        Me.cmbMinutiFinali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutiFinali.DropDownWidth = 194
        Me.cmbMinutiFinali.Location = New System.Drawing.Point(309, 98)
        Me.cmbMinutiFinali.Name = "cmbMinutiFinali"
        Me.cmbMinutiFinali.Size = New System.Drawing.Size(47, 21)
        Me.cmbMinutiFinali.TabIndex = 135
        '
        'cmbMinutiIniziali
        '
        Me.cmbMinutiIniziali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutiIniziali.DropDownWidth = 194
        Me.cmbMinutiIniziali.Location = New System.Drawing.Point(309, 77)
        Me.cmbMinutiIniziali.Name = "cmbMinutiIniziali"
        Me.cmbMinutiIniziali.Size = New System.Drawing.Size(47, 21)
        Me.cmbMinutiIniziali.TabIndex = 134
        '
        'lblDow
        '
        Me.lblDow.AutoSize = False
        Me.lblDow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblDow.Location = New System.Drawing.Point(3, 122)
        Me.lblDow.Name = "lblDow"
        Me.lblDow.Size = New System.Drawing.Size(214, 30)
        Me.lblDow.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDow.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDow.TabIndex = 133
        Me.lblDow.Values.Text = "Giorni della settimana [ DATA.xxx ]"
        '
        'chkEnaWeekProg
        '
        Me.chkEnaWeekProg.AutoSize = False
        Me.chkEnaWeekProg.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkEnaWeekProg.Location = New System.Drawing.Point(223, 300)
        Me.chkEnaWeekProg.Name = "chkEnaWeekProg"
        Me.chkEnaWeekProg.Size = New System.Drawing.Size(194, 27)
        Me.chkEnaWeekProg.TabIndex = 132
        Me.chkEnaWeekProg.Text = "Abilitazione Prog.Settimanali"
        Me.chkEnaWeekProg.Values.Text = "Abilitazione Prog.Settimanali"
        '
        'btnInvia
        '
        Me.btnInvia.Location = New System.Drawing.Point(223, 158)
        Me.btnInvia.Name = "btnInvia"
        Me.btnInvia.Size = New System.Drawing.Size(194, 136)
        Me.btnInvia.TabIndex = 131
        Me.btnInvia.Values.Image = CType(resources.GetObject("btnInvia.Values.Image"), System.Drawing.Image)
        Me.btnInvia.Values.Text = "Trasmetti"
        '
        'cmbWeekProg
        '
        Me.cmbWeekProg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbWeekProg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeekProg.DropDownWidth = 194
        Me.cmbWeekProg.Location = New System.Drawing.Point(322, 16)
        Me.cmbWeekProg.Name = "cmbWeekProg"
        Me.cmbWeekProg.Size = New System.Drawing.Size(65, 21)
        Me.cmbWeekProg.TabIndex = 129
        '
        'lblDuePunti4
        '
        Me.lblDuePunti4.AutoSize = False
        Me.lblDuePunti4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti4.Location = New System.Drawing.Point(296, 98)
        Me.lblDuePunti4.Name = "lblDuePunti4"
        Me.lblDuePunti4.Size = New System.Drawing.Size(13, 21)
        Me.lblDuePunti4.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.TabIndex = 127
        Me.lblDuePunti4.Values.Text = ": "
        '
        'lblDuePunti3
        '
        Me.lblDuePunti3.AutoSize = False
        Me.lblDuePunti3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti3.Location = New System.Drawing.Point(296, 77)
        Me.lblDuePunti3.Name = "lblDuePunti3"
        Me.lblDuePunti3.Size = New System.Drawing.Size(13, 21)
        Me.lblDuePunti3.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.TabIndex = 126
        Me.lblDuePunti3.Values.Text = ": "
        '
        'lblDuePunti2
        '
        Me.lblDuePunti2.AutoSize = False
        Me.lblDuePunti2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti2.Location = New System.Drawing.Point(217, 98)
        Me.lblDuePunti2.Name = "lblDuePunti2"
        Me.lblDuePunti2.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti2.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.TabIndex = 125
        Me.lblDuePunti2.Values.Text = ":"
        '
        'lblDuePunti1
        '
        Me.lblDuePunti1.AutoSize = False
        Me.lblDuePunti1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti1.Location = New System.Drawing.Point(217, 77)
        Me.lblDuePunti1.Name = "lblDuePunti1"
        Me.lblDuePunti1.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti1.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.TabIndex = 124
        Me.lblDuePunti1.Values.Text = ":"
        '
        'cmbOraFinale
        '
        Me.cmbOraFinale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOraFinale.DropDownWidth = 194
        Me.cmbOraFinale.Location = New System.Drawing.Point(249, 98)
        Me.cmbOraFinale.Name = "cmbOraFinale"
        Me.cmbOraFinale.Size = New System.Drawing.Size(47, 21)
        Me.cmbOraFinale.TabIndex = 123
        '
        'cmbOraIniziale
        '
        Me.cmbOraIniziale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOraIniziale.DropDownWidth = 194
        Me.cmbOraIniziale.Location = New System.Drawing.Point(249, 77)
        Me.cmbOraIniziale.Name = "cmbOraIniziale"
        Me.cmbOraIniziale.Size = New System.Drawing.Size(47, 21)
        Me.cmbOraIniziale.TabIndex = 122
        '
        'lblOraFinale
        '
        Me.lblOraFinale.AutoSize = False
        Me.lblOraFinale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblOraFinale.Location = New System.Drawing.Point(12, 98)
        Me.lblOraFinale.Name = "lblOraFinale"
        Me.lblOraFinale.Size = New System.Drawing.Size(205, 21)
        Me.lblOraFinale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblOraFinale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblOraFinale.TabIndex = 121
        Me.lblOraFinale.Values.Text = "Ora Finale [ DATA.xxx ]"
        '
        'lblOraIniziale
        '
        Me.lblOraIniziale.AutoSize = False
        Me.lblOraIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblOraIniziale.Location = New System.Drawing.Point(12, 77)
        Me.lblOraIniziale.Name = "lblOraIniziale"
        Me.lblOraIniziale.Size = New System.Drawing.Size(205, 21)
        Me.lblOraIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblOraIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblOraIniziale.TabIndex = 120
        Me.lblOraIniziale.Values.Text = "Ora Iniziale [ DATA.xxx ]"
        '
        'CheckButtonDomenica
        '
        Me.CheckButtonDomenica.Location = New System.Drawing.Point(12, 350)
        Me.CheckButtonDomenica.Name = "CheckButtonDomenica"
        Me.CheckButtonDomenica.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonDomenica.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonDomenica.TabIndex = 119
        Me.CheckButtonDomenica.Values.Text = "Domenica"
        '
        'CheckButtonSabato
        '
        Me.CheckButtonSabato.Location = New System.Drawing.Point(12, 318)
        Me.CheckButtonSabato.Name = "CheckButtonSabato"
        Me.CheckButtonSabato.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonSabato.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonSabato.TabIndex = 118
        Me.CheckButtonSabato.Values.Text = "Sabato"
        '
        'CheckButtonVenerdi
        '
        Me.CheckButtonVenerdi.Location = New System.Drawing.Point(12, 286)
        Me.CheckButtonVenerdi.Name = "CheckButtonVenerdi"
        Me.CheckButtonVenerdi.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonVenerdi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonVenerdi.TabIndex = 117
        Me.CheckButtonVenerdi.Values.Text = "Venerdi"
        '
        'CheckButtonGiovedi
        '
        Me.CheckButtonGiovedi.Location = New System.Drawing.Point(12, 254)
        Me.CheckButtonGiovedi.Name = "CheckButtonGiovedi"
        Me.CheckButtonGiovedi.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonGiovedi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonGiovedi.TabIndex = 116
        Me.CheckButtonGiovedi.Values.Text = "Giovedi"
        '
        'CheckButtonMercoledi
        '
        Me.CheckButtonMercoledi.Location = New System.Drawing.Point(12, 222)
        Me.CheckButtonMercoledi.Name = "CheckButtonMercoledi"
        Me.CheckButtonMercoledi.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonMercoledi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonMercoledi.TabIndex = 115
        Me.CheckButtonMercoledi.Values.Text = "Mercoledi"
        '
        'CheckButtonMartedi
        '
        Me.CheckButtonMartedi.Location = New System.Drawing.Point(12, 190)
        Me.CheckButtonMartedi.Name = "CheckButtonMartedi"
        Me.CheckButtonMartedi.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonMartedi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonMartedi.TabIndex = 114
        Me.CheckButtonMartedi.Values.Text = "Martedi"
        '
        'CheckButtonLunedi
        '
        Me.CheckButtonLunedi.Location = New System.Drawing.Point(12, 158)
        Me.CheckButtonLunedi.Name = "CheckButtonLunedi"
        Me.CheckButtonLunedi.Size = New System.Drawing.Size(205, 26)
        Me.CheckButtonLunedi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonLunedi.TabIndex = 113
        Me.CheckButtonLunedi.Values.Text = "Lunedi"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(323, 333)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 9
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(223, 333)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(10, 7)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(388, 38)
        Me.lblTitolo.TabIndex = 130
        Me.lblTitolo.Text = "Selezionare Programma Settimanale : n^"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmWeekProgs
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(431, 389)
        Me.Controls.Add(Me.PanelWeekProgs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWeekProgs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Programmi Settimanali"
        CType(Me.PanelWeekProgs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWeekProgs.ResumeLayout(False)
        CType(Me.cmbMinutiFinali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMinutiIniziali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWeekProg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOraFinale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOraIniziale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWeekProgs As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CheckButtonDomenica As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents cmbOraFinale As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbOraIniziale As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblOraFinale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblOraIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbWeekProg As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents btnInvia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkEnaWeekProg As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblDow As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckButtonSabato As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonVenerdi As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonGiovedi As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonMercoledi As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonMartedi As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckButtonLunedi As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents cmbMinutiFinali As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbMinutiIniziali As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblEnaWeekProg As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCaricaValori As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
