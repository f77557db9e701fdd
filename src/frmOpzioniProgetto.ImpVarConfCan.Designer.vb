Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        Me.lblCANGuardTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCANGuardTime.TabIndex = 33
        Me.lblCANGuardTime.Values.Text = "CAN Guard Time :  "
        '
        'txtCANGuardTime
        '
        Me.txtCANGuardTime.Location = New System.Drawing.Point(254, 24)
        Me.txtCANGuardTime.MaxLength = 5
        Me.txtCANGuardTime.Name = "txtCANGuardTime"
        Me.txtCANGuardTime.Size = New System.Drawing.Size(50, 20)
        Me.txtCANGuardTime.TabIndex = 91
        Me.txtCANGuardTime.Text = "0"
        Me.txtCANGuardTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCancellaVarConfCan
        '
        Me.btnCancellaVarConfCan.Enabled = False
        Me.btnCancellaVarConfCan.Location = New System.Drawing.Point(398, 101)
        Me.btnCancellaVarConfCan.Name = "btnCancellaVarConfCan"
        Me.btnCancellaVarConfCan.Size = New System.Drawing.Size(139, 27)
        Me.btnCancellaVarConfCan.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaVarConfCan.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaVarConfCan.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaVarConfCan.TabIndex = 118
        Me.btnCancellaVarConfCan.Values.Image = CType(resources.GetObject("btnCancellaVarConfCan.Values.Image"), System.Drawing.Image)
        Me.btnCancellaVarConfCan.Values.Text = "Cancella Variabile"
        '
        'btnAggiungiVarConfCan
        '
        Me.btnAggiungiVarConfCan.Location = New System.Drawing.Point(398, 35)
        Me.btnAggiungiVarConfCan.Name = "btnAggiungiVarConfCan"
        Me.btnAggiungiVarConfCan.Size = New System.Drawing.Size(139, 27)
        Me.btnAggiungiVarConfCan.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiVarConfCan.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiVarConfCan.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiVarConfCan.TabIndex = 117
        Me.btnAggiungiVarConfCan.Values.Image = CType(resources.GetObject("btnAggiungiVarConfCan.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiVarConfCan.Values.Text = "Aggiungi Variabile"
        '
        'gbImpVarConfCan
        '
        Me.gbImpVarConfCan.Location = New System.Drawing.Point(543, 3)
        Me.gbImpVarConfCan.Name = "gbImpVarConfCan"
        '
        'gbImpVarConfCan.Panel
        '
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.btnDimVarConfConsecutivi)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.btnSerVarConfConsecutivi)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.btnSubVarConfConsecutivi)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.btnIndVarConfConsecutivi)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.btnAddrVarConfConsecutivi)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.btnValVarConfConsecutivi)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.lblSubIndice)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.txtIndice)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.cmbDimensioneCAN)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.lblDimensioneCAN)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.lblIndice)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.cmbIndirizzoCAN)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.lblIndirizzoCAN)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.lblValore)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.lblSerialeConfCan)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.cmbSerialeConfCan)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.txtSubIndice)
        Me.gbImpVarConfCan.Panel.Controls.Add(Me.txtValore)
        Me.gbImpVarConfCan.Size = New System.Drawing.Size(271, 187)
        Me.gbImpVarConfCan.TabIndex = 1
        Me.gbImpVarConfCan.Text = "Impostazioni"
        Me.gbImpVarConfCan.Values.Heading = "Impostazioni"
        Me.gbImpVarConfCan.Values.Image = CType(resources.GetObject("gbImpVarConfCan.Values.Image"), System.Drawing.Image)
        '
        'btnDimVarConfConsecutivi
        '
        Me.btnDimVarConfConsecutivi.Location = New System.Drawing.Point(3, 132)
        Me.btnDimVarConfConsecutivi.Name = "btnDimVarConfConsecutivi"
        Me.btnDimVarConfConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnDimVarConfConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDimVarConfConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDimVarConfConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDimVarConfConsecutivi.TabIndex = 123
        Me.btnDimVarConfConsecutivi.Values.Image = CType(resources.GetObject("btnDimVarConfConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDimVarConfConsecutivi.Values.Text = ""
        '
        'btnSerVarConfConsecutivi
        '
        Me.btnSerVarConfConsecutivi.Location = New System.Drawing.Point(3, 2)
        Me.btnSerVarConfConsecutivi.Name = "btnSerVarConfConsecutivi"
        Me.btnSerVarConfConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnSerVarConfConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSerVarConfConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSerVarConfConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSerVarConfConsecutivi.TabIndex = 122
        Me.btnSerVarConfConsecutivi.Values.Image = CType(resources.GetObject("btnSerVarConfConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnSerVarConfConsecutivi.Values.Text = ""
        '
        'btnSubVarConfConsecutivi
        '
        Me.btnSubVarConfConsecutivi.Location = New System.Drawing.Point(3, 106)
        Me.btnSubVarConfConsecutivi.Name = "btnSubVarConfConsecutivi"
        Me.btnSubVarConfConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnSubVarConfConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSubVarConfConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSubVarConfConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSubVarConfConsecutivi.TabIndex = 121
        Me.btnSubVarConfConsecutivi.Values.Image = CType(resources.GetObject("btnSubVarConfConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnSubVarConfConsecutivi.Values.Text = ""
        '
        'btnIndVarConfConsecutivi
        '
        Me.btnIndVarConfConsecutivi.Location = New System.Drawing.Point(3, 80)
        Me.btnIndVarConfConsecutivi.Name = "btnIndVarConfConsecutivi"
        Me.btnIndVarConfConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnIndVarConfConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnIndVarConfConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnIndVarConfConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnIndVarConfConsecutivi.TabIndex = 120
        Me.btnIndVarConfConsecutivi.Values.Image = CType(resources.GetObject("btnIndVarConfConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnIndVarConfConsecutivi.Values.Text = ""
        '
        'btnAddrVarConfConsecutivi
        '
        Me.btnAddrVarConfConsecutivi.Location = New System.Drawing.Point(3, 54)
        Me.btnAddrVarConfConsecutivi.Name = "btnAddrVarConfConsecutivi"
        Me.btnAddrVarConfConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnAddrVarConfConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddrVarConfConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddrVarConfConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddrVarConfConsecutivi.TabIndex = 119
        Me.btnAddrVarConfConsecutivi.Values.Image = CType(resources.GetObject("btnAddrVarConfConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnAddrVarConfConsecutivi.Values.Text = ""
        '
        'btnValVarConfConsecutivi
        '
        Me.btnValVarConfConsecutivi.Location = New System.Drawing.Point(3, 28)
        Me.btnValVarConfConsecutivi.Name = "btnValVarConfConsecutivi"
        Me.btnValVarConfConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnValVarConfConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnValVarConfConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnValVarConfConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnValVarConfConsecutivi.TabIndex = 118
        Me.btnValVarConfConsecutivi.Values.Image = CType(resources.GetObject("btnValVarConfConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnValVarConfConsecutivi.Values.Text = ""
        '
        'lblSubIndice
        '
        Me.lblSubIndice.AutoSize = False
        Me.lblSubIndice.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSubIndice.Location = New System.Drawing.Point(41, 110)
        Me.lblSubIndice.Name = "lblSubIndice"
        Me.lblSubIndice.Size = New System.Drawing.Size(119, 21)
        Me.lblSubIndice.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubIndice.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubIndice.TabIndex = 112
        Me.lblSubIndice.Values.Text = "Sub Indice : "
        '
        'txtIndice
        '
        Me.txtIndice.Location = New System.Drawing.Point(162, 84)
        Me.txtIndice.MaxLength = 5
        Me.txtIndice.Name = "txtIndice"
        Me.txtIndice.Size = New System.Drawing.Size(99, 20)
        Me.txtIndice.TabIndex = 104
        Me.txtIndice.Text = "0"
        Me.txtIndice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDimensioneCAN
        '
        Me.cmbDimensioneCAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimensioneCAN.DropDownWidth = 194
        Me.cmbDimensioneCAN.Items.AddRange(New Object() {"BYTE_WIDE", "WORD_WIDE", "LONG_WIDE", "DOUBLE_WIDE"})
        Me.cmbDimensioneCAN.Location = New System.Drawing.Point(162, 136)
        Me.cmbDimensioneCAN.Name = "cmbDimensioneCAN"
        Me.cmbDimensioneCAN.Size = New System.Drawing.Size(99, 21)
        Me.cmbDimensioneCAN.TabIndex = 102
        '
        'lblDimensioneCAN
        '
        Me.lblDimensioneCAN.AutoSize = False
        Me.lblDimensioneCAN.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDimensioneCAN.Location = New System.Drawing.Point(41, 136)
        Me.lblDimensioneCAN.Name = "lblDimensioneCAN"
        Me.lblDimensioneCAN.Size = New System.Drawing.Size(119, 21)
        Me.lblDimensioneCAN.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimensioneCAN.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensioneCAN.TabIndex = 101
        Me.lblDimensioneCAN.Values.Text = "Dimensione : "
        '
        'lblIndice
        '
        Me.lblIndice.AutoSize = False
        Me.lblIndice.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndice.Location = New System.Drawing.Point(41, 84)
        Me.lblIndice.Name = "lblIndice"
        Me.lblIndice.Size = New System.Drawing.Size(119, 21)
        Me.lblIndice.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndice.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndice.TabIndex = 100
        Me.lblIndice.Values.Text = "Indice : "
        '
        'cmbIndirizzoCAN
        '
        Me.cmbIndirizzoCAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndirizzoCAN.DropDownWidth = 194
        Me.cmbIndirizzoCAN.Location = New System.Drawing.Point(162, 58)
        Me.cmbIndirizzoCAN.Name = "cmbIndirizzoCAN"
        Me.cmbIndirizzoCAN.Size = New System.Drawing.Size(99, 21)
        Me.cmbIndirizzoCAN.TabIndex = 99
        '
        'lblIndirizzoCAN
        '
        Me.lblIndirizzoCAN.AutoSize = False
        Me.lblIndirizzoCAN.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzoCAN.Location = New System.Drawing.Point(41, 58)
        Me.lblIndirizzoCAN.Name = "lblIndirizzoCAN"
        Me.lblIndirizzoCAN.Size = New System.Drawing.Size(119, 21)
        Me.lblIndirizzoCAN.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndirizzoCAN.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzoCAN.TabIndex = 98
        Me.lblIndirizzoCAN.Values.Text = "Indirizzo di Nodo : "
        '
        'lblValore
        '
        Me.lblValore.AutoSize = False
        Me.lblValore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValore.Location = New System.Drawing.Point(41, 32)
        Me.lblValore.Name = "lblValore"
        Me.lblValore.Size = New System.Drawing.Size(119, 21)
        Me.lblValore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValore.TabIndex = 97
        Me.lblValore.Values.Text = "Valore : "
        '
        'lblSerialeConfCan
        '
        Me.lblSerialeConfCan.AutoSize = False
        Me.lblSerialeConfCan.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerialeConfCan.Location = New System.Drawing.Point(41, 6)
        Me.lblSerialeConfCan.Name = "lblSerialeConfCan"
        Me.lblSerialeConfCan.Size = New System.Drawing.Size(119, 21)
        Me.lblSerialeConfCan.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerialeConfCan.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialeConfCan.TabIndex = 96
        Me.lblSerialeConfCan.Values.Text = "Seriale : "
        '
        'cmbSerialeConfCan
        '
        Me.cmbSerialeConfCan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSerialeConfCan.DropDownWidth = 194
        Me.cmbSerialeConfCan.Location = New System.Drawing.Point(162, 6)
        Me.cmbSerialeConfCan.Name = "cmbSerialeConfCan"
        Me.cmbSerialeConfCan.Size = New System.Drawing.Size(99, 21)
        Me.cmbSerialeConfCan.TabIndex = 95
        '
        'txtSubIndice
        '
        Me.txtSubIndice.Location = New System.Drawing.Point(162, 110)
        Me.txtSubIndice.MaxLength = 5
        Me.txtSubIndice.Name = "txtSubIndice"
        Me.txtSubIndice.Size = New System.Drawing.Size(99, 20)
        Me.txtSubIndice.TabIndex = 92
        Me.txtSubIndice.Text = "0"
        Me.txtSubIndice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValore
        '
        Me.txtValore.Location = New System.Drawing.Point(162, 32)
        Me.txtValore.MaxLength = 5
        Me.txtValore.Name = "txtValore"
        Me.txtValore.Size = New System.Drawing.Size(99, 20)
        Me.txtValore.TabIndex = 81
        Me.txtValore.Text = "0"
        Me.txtValore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ImageListOpzioniPrj
        '
        Me.ImageListOpzioniPrj.ImageStream = CType(resources.GetObject("ImageListOpzioniPrj.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListOpzioniPrj.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListOpzioniPrj.Images.SetKeyName(0, "Generale32.png")
        Me.ImageListOpzioniPrj.Images.SetKeyName(1, "Seriali.png")
        Me.ImageListOpzioniPrj.Images.SetKeyName(2, "VariabiliEsterne32 OK.png")
        Me.ImageListOpzioniPrj.Images.SetKeyName(3, "ImpostazioniCAN32.png")
        Me.ImageListOpzioniPrj.Images.SetKeyName(4, "VarConfigCan32 OK.png")
        '
        'ImageListVar
        '
        Me.ImageListVar.ImageStream = CType(resources.GetObject("ImageListVar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListVar.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListVar.Images.SetKeyName(0, "V-icon.png")
        Me.ImageListVar.Images.SetKeyName(1, "N-icon.png")
        Me.ImageListVar.Images.SetKeyName(2, "C-icon.png")
        '
        'CheckSetOptProgetto
        '
        Me.CheckSetOptProgetto.CheckButtons.Add(Me.CheckButtonConfCAN)
        Me.CheckSetOptProgetto.CheckButtons.Add(Me.CheckButtonNodiCAN)
        Me.CheckSetOptProgetto.CheckButtons.Add(Me.CheckButtonVarEsterne)
        Me.CheckSetOptProgetto.CheckButtons.Add(Me.CheckButtonSeriali)
        Me.CheckSetOptProgetto.CheckButtons.Add(Me.CheckButtonGenerale)
        Me.CheckSetOptProgetto.CheckedButton = Me.CheckButtonGenerale
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        Me.lblCOM0Melratia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM1Melratia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM2Melratia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPlcAreaCom0Melratia = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlcAreaCom1Melratia = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlcAreaCom2Melratia = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM0Melratia)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM1Melratia)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM2Melratia)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom0Melratia)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom1Melratia)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom2Melratia)
        '
        'lblCOM2Melratia
        '
        Me.lblCOM2Melratia.AutoSize = False
        Me.lblCOM2Melratia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM2Melratia.Location = New System.Drawing.Point(52, 47)
        Me.lblCOM2Melratia.Name = "lblCOM2Melratia"
        Me.lblCOM2Melratia.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM2Melratia.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM2Melratia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM2Melratia.TabIndex = 75
        Me.lblCOM2Melratia.Values.Text = "COM 2 :"
        '
        'lblCOM1Melratia
        '
        Me.lblCOM1Melratia.AutoSize = False
        Me.lblCOM1Melratia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM1Melratia.Location = New System.Drawing.Point(52, 26)
        Me.lblCOM1Melratia.Name = "lblCOM1Melratia"
        Me.lblCOM1Melratia.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM1Melratia.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM1Melratia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM1Melratia.TabIndex = 74
        Me.lblCOM1Melratia.Values.Text = "COM 1 :"
        '
        'lblCOM0Melratia
        '
        Me.lblCOM0Melratia.AutoSize = False
        Me.lblCOM0Melratia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM0Melratia.Location = New System.Drawing.Point(52, 5)
        Me.lblCOM0Melratia.Name = "lblCOM0Melratia"
        Me.lblCOM0Melratia.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM0Melratia.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM0Melratia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM0Melratia.TabIndex = 73
        Me.lblCOM0Melratia.Values.Text = "COM 0 :"
        '
        'txtPlcAreaCom2Melratia
        '
        Me.txtPlcAreaCom2Melratia.Location = New System.Drawing.Point(121, 48)
        Me.txtPlcAreaCom2Melratia.MaxLength = 40
        Me.txtPlcAreaCom2Melratia.Name = "txtPlcAreaCom2Melratia"
        Me.txtPlcAreaCom2Melratia.Size = New System.Drawing.Size(59, 17)
        Me.txtPlcAreaCom2Melratia.TabIndex = 72
        Me.txtPlcAreaCom2Melratia.Tag = "2"
        Me.txtPlcAreaCom2Melratia.Text = "0"
        Me.txtPlcAreaCom2Melratia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlcAreaCom1Melratia
        '
        Me.txtPlcAreaCom1Melratia.Location = New System.Drawing.Point(121, 27)
        Me.txtPlcAreaCom1Melratia.MaxLength = 40
        Me.txtPlcAreaCom1Melratia.Name = "txtPlcAreaCom1Melratia"
        Me.txtPlcAreaCom1Melratia.Size = New System.Drawing.Size(59, 17)
        Me.txtPlcAreaCom1Melratia.TabIndex = 71
        Me.txtPlcAreaCom1Melratia.Tag = "1"
        Me.txtPlcAreaCom1Melratia.Text = "0"
        Me.txtPlcAreaCom1Melratia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlcAreaCom0Melratia
        '
        Me.txtPlcAreaCom0Melratia.Location = New System.Drawing.Point(121, 6)
        Me.txtPlcAreaCom0Melratia.MaxLength = 40
        Me.txtPlcAreaCom0Melratia.Name = "txtPlcAreaCom0Melratia"
        Me.txtPlcAreaCom0Melratia.Size = New System.Drawing.Size(59, 17)
        Me.txtPlcAreaCom0Melratia.TabIndex = 70
        Me.txtPlcAreaCom0Melratia.Tag = "0"
        Me.txtPlcAreaCom0Melratia.Text = "0"
        Me.txtPlcAreaCom0Melratia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkEnaEthernet
        '
        Me.chkEnaEthernet.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkEnaEthernet.Location = New System.Drawing.Point(119, 181)
        Me.chkEnaEthernet.Name = "chkEnaEthernet"
        Me.chkEnaEthernet.Size = New System.Drawing.Size(104, 20)
        Me.chkEnaEthernet.TabIndex = 25
        Me.chkEnaEthernet.Text = "Ena ETHERNET"
        Me.chkEnaEthernet.Values.Text = "Ena ETHERNET"
        '
        'frmOpzioniProgetto
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(855, 493)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelOptProgetto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpzioniProgetto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opzioni Progetto"
        CType(Me.PanelOptProgetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOptProgetto.ResumeLayout(False)
        CType(Me.PanelKS_552, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelKS_552.ResumeLayout(False)
        CType(Me.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel.ResumeLayout(False)
        CType(Me.GroupBoxGenerale.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGenerale.Panel.ResumeLayout(False)
        Me.GroupBoxGenerale.Panel.PerformLayout()
        CType(Me.GroupBoxGenerale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGenerale.ResumeLayout(False)
        CType(Me.PanelTimerIntTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTimerIntTime.ResumeLayout(False)
        Me.PanelTimerIntTime.PerformLayout()
        CType(Me.GroupBoxModem.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxModem.Panel.ResumeLayout(False)
        CType(Me.GroupBoxModem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxModem.ResumeLayout(False)
        CType(Me.cmbModem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoModem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxRemote.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRemote.Panel.ResumeLayout(False)
        Me.GroupBoxRemote.Panel.PerformLayout()
        CType(Me.GroupBoxRemote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRemote.ResumeLayout(False)
        CType(Me.PanelWrEnable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWrEnable.ResumeLayout(False)
        Me.PanelWrEnable.PerformLayout()
        CType(Me.PanelLocalAlr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLocalAlr.ResumeLayout(False)
        Me.PanelLocalAlr.PerformLayout()
        CType(Me.cmbSetCaratteri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMainCOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPaginaIniziale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAlarmScroll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTimCntInp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTimCntInp.ResumeLayout(False)
        Me.PanelTimCntInp.PerformLayout()
        CType(Me.cmbTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbContatori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFiltri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoFiltri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoContatori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTCiclo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.Panel.ResumeLayout(False)
        Me.GroupBoxImpostazioni.Panel.PerformLayout()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.ResumeLayout(False)
        CType(Me.PanelRs485, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRs485.ResumeLayout(False)
        Me.PanelRs485.PerformLayout()
        CType(Me.GroupBoxSeriali.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSeriali.Panel.ResumeLayout(False)
        CType(Me.GroupBoxSeriali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSeriali.ResumeLayout(False)
        CType(Me.GroupBoxExpa.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxExpa.Panel.ResumeLayout(False)
        CType(Me.GroupBoxExpa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxExpa.ResumeLayout(False)
        CType(Me.cmbNumEspansioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxImpSeriali.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpSeriali.Panel.ResumeLayout(False)
        Me.GroupBoxImpSeriali.Panel.PerformLayout()
        CType(Me.GroupBoxImpSeriali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpSeriali.ResumeLayout(False)
        CType(Me.cmbProtoETH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVTAddrCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlcAddrCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStopCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbParitaCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVTAddrCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlcAddrCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStopCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbParitaCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVTAddrCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVTAddrCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVTAddrCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVTAddrCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlcAddrCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlcAddrCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlcAddrCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlcAddrCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStopCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStopCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStopCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStopCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbParitaCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbParitaCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbParitaCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbParitaCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaudRateCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProtoCom0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxCOMTimeRecovery.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCOMTimeRecovery.Panel.ResumeLayout(False)
        Me.GroupBoxCOMTimeRecovery.Panel.PerformLayout()
        CType(Me.GroupBoxCOMTimeRecovery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCOMTimeRecovery.ResumeLayout(False)
        CType(Me.GroupBoxPipeline.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPipeline.Panel.ResumeLayout(False)
        Me.GroupBoxPipeline.Panel.PerformLayout()
        CType(Me.GroupBoxPipeline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPipeline.ResumeLayout(False)
        CType(Me.GroupBoxVarEsterne.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVarEsterne.Panel.ResumeLayout(False)
        CType(Me.GroupBoxVarEsterne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVarEsterne.ResumeLayout(False)
        CType(Me.dgvVariabiliEsterne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbImpVarExt.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpVarExt.Panel.ResumeLayout(False)
        Me.gbImpVarExt.Panel.PerformLayout()
        CType(Me.gbImpVarExt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpVarExt.ResumeLayout(False)
        CType(Me.cmbSeriale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumPDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPosizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLongWideForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxPDOSDO.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPDOSDO.Panel.ResumeLayout(False)
        Me.GroupBoxPDOSDO.Panel.PerformLayout()
        CType(Me.GroupBoxPDOSDO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPDOSDO.ResumeLayout(False)
        CType(Me.GroupBoxReadCMD.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxReadCMD.Panel.ResumeLayout(False)
        Me.GroupBoxReadCMD.Panel.PerformLayout()
        CType(Me.GroupBoxReadCMD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxReadCMD.ResumeLayout(False)
        CType(Me.cmbNumDataRead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumFiltriBitVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbTimerVersioneD.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimerVersioneD.Panel.ResumeLayout(False)
        Me.gbTimerVersioneD.Panel.PerformLayout()
        CType(Me.gbTimerVersioneD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimerVersioneD.ResumeLayout(False)
        CType(Me.gbTimerCAN.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimerCAN.Panel.ResumeLayout(False)
        Me.gbTimerCAN.Panel.PerformLayout()
        CType(Me.gbTimerCAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimerCAN.ResumeLayout(False)
        CType(Me.GroupBoxNodiCAN.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxNodiCAN.Panel.ResumeLayout(False)
        CType(Me.GroupBoxNodiCAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxNodiCAN.ResumeLayout(False)
        CType(Me.dgvNodi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxParamNodo.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxParamNodo.Panel.ResumeLayout(False)
        Me.GroupBoxParamNodo.Panel.PerformLayout()
        CType(Me.GroupBoxParamNodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxParamNodo.ResumeLayout(False)
        CType(Me.GroupBoxIdPdo.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxIdPdo.Panel.ResumeLayout(False)
        Me.GroupBoxIdPdo.Panel.PerformLayout()
        CType(Me.GroupBoxIdPdo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxIdPdo.ResumeLayout(False)
        CType(Me.GroupBoxConfCAN.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfCAN.Panel.ResumeLayout(False)
        CType(Me.GroupBoxConfCAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfCAN.ResumeLayout(False)
        CType(Me.dgvVarConfCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxImpGenerali.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpGenerali.Panel.ResumeLayout(False)
        Me.GroupBoxImpGenerali.Panel.PerformLayout()
        CType(Me.GroupBoxImpGenerali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpGenerali.ResumeLayout(False)
        CType(Me.gbImpVarConfCan.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpVarConfCan.Panel.ResumeLayout(False)
        Me.gbImpVarConfCan.Panel.PerformLayout()
        CType(Me.gbImpVarConfCan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpVarConfCan.ResumeLayout(False)
        CType(Me.cmbDimensioneCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndirizzoCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSerialeConfCan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckSetOptProgetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblCOM0Melratia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCOM1Melratia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCOM2Melratia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPlcAreaCom0Melratia As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPlcAreaCom1Melratia As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPlcAreaCom2Melratia As ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
