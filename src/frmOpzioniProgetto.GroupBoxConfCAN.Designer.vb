Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtParametro1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblRangeParam0.AutoSize = False
        Me.lblRangeParam0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblRangeParam0.Location = New System.Drawing.Point(182, 28)
        Me.lblRangeParam0.Name = "lblRangeParam0"
        Me.lblRangeParam0.Size = New System.Drawing.Size(63, 21)
        Me.lblRangeParam0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRangeParam0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRangeParam0.TabIndex = 95
        Me.lblRangeParam0.Values.Text = "[ 0..255 ]"
        Me.lblParametro0.AutoSize = False
        Me.lblParametro0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblParametro0.Location = New System.Drawing.Point(3, 29)
        Me.lblParametro0.Name = "lblParametro0"
        Me.lblParametro0.Size = New System.Drawing.Size(117, 21)
        Me.lblParametro0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblParametro0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParametro0.TabIndex = 93
        Me.lblParametro0.Values.Text = "Parametro 0 :  "
        Me.txtParametro0.Location = New System.Drawing.Point(126, 29)
        Me.txtParametro0.MaxLength = 3
        Me.txtParametro0.Name = "txtParametro0"
        Me.txtParametro0.Size = New System.Drawing.Size(50, 20)
        Me.txtParametro0.TabIndex = 94
        Me.txtParametro0.Text = "0"
        Me.txtParametro0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblRangeNodeAddr.AutoSize = False
        Me.lblRangeNodeAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblRangeNodeAddr.Location = New System.Drawing.Point(182, 2)
        Me.lblRangeNodeAddr.Name = "lblRangeNodeAddr"
        Me.lblRangeNodeAddr.Size = New System.Drawing.Size(63, 21)
        Me.lblRangeNodeAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRangeNodeAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRangeNodeAddr.TabIndex = 92
        Me.lblRangeNodeAddr.Values.Text = "[ 0..255 ]"
        Me.lblNodeAddr.AutoSize = False
        Me.lblNodeAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNodeAddr.Location = New System.Drawing.Point(3, 3)
        Me.lblNodeAddr.Name = "lblNodeAddr"
        Me.lblNodeAddr.Size = New System.Drawing.Size(117, 21)
        Me.lblNodeAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNodeAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNodeAddr.TabIndex = 33
        Me.lblNodeAddr.Values.Text = "Indirizzo di Nodo : "
        Me.txtNodeAddr.Location = New System.Drawing.Point(126, 3)
        Me.txtNodeAddr.MaxLength = 3
        Me.txtNodeAddr.Name = "txtNodeAddr"
        Me.txtNodeAddr.Size = New System.Drawing.Size(50, 20)
        Me.txtNodeAddr.TabIndex = 91
        Me.txtNodeAddr.Text = "0"
        Me.txtNodeAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.btnCancellaNodo.Location = New System.Drawing.Point(580, 83)
        Me.btnCancellaNodo.Name = "btnCancellaNodo"
        Me.btnCancellaNodo.Size = New System.Drawing.Size(190, 27)
        Me.btnCancellaNodo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaNodo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaNodo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaNodo.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaNodo.TabIndex = 118
        Me.btnCancellaNodo.Values.Image = CType(resources.GetObject("btnCancellaNodo.Values.Image"), System.Drawing.Image)
        Me.btnCancellaNodo.Values.Text = "Cancella Nodo"
        Me.btnAggiungiNodo.Location = New System.Drawing.Point(580, 17)
        Me.btnAggiungiNodo.Name = "btnAggiungiNodo"
        Me.btnAggiungiNodo.Size = New System.Drawing.Size(190, 27)
        Me.btnAggiungiNodo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiNodo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiNodo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiNodo.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiNodo.TabIndex = 117
        Me.btnAggiungiNodo.Values.Image = CType(resources.GetObject("btnAggiungiNodo.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiNodo.Values.Text = "Aggiungi Nodo"
        Me.GroupBoxIdPdo.Location = New System.Drawing.Point(18, 167)
        Me.GroupBoxIdPdo.Name = "GroupBoxIdPdo"
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.chkIdPDO4)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblData4)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtDataPDO4)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblDataPDO4)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblNumBytePDO4)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtNumBytePDO4)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.chkIdPDO2)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblData2)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtDataPDO2)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblDataPDO2)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblNumBytePDO2)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtNumBytePDO2)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.chkIdPDO3)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblData3)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtDataPDO3)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblDataPDO3)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblNumBytePDO3)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtNumBytePDO3)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.chkIdPDO1)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblData1)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtDataPDO1)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblDataPDO1)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.lblNumBytePDO1)
        Me.GroupBoxIdPdo.Panel.Controls.Add(Me.txtNumBytePDO1)
        Me.GroupBoxIdPdo.Size = New System.Drawing.Size(521, 155)
        Me.GroupBoxIdPdo.TabIndex = 1
        Me.GroupBoxIdPdo.Text = "Gestione Id PDO"
        Me.GroupBoxIdPdo.Values.Heading = "Gestione Id PDO"
        Me.GroupBoxIdPdo.Values.Image = CType(resources.GetObject("GroupBoxIdPdo.Values.Image"), System.Drawing.Image)
        Me.chkIdPDO4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkIdPDO4.Location = New System.Drawing.Point(273, 80)
        Me.chkIdPDO4.Name = "chkIdPDO4"
        Me.chkIdPDO4.Size = New System.Drawing.Size(75, 20)
        Me.chkIdPDO4.TabIndex = 134
        Me.chkIdPDO4.Text = "Id PDO 4"
        Me.chkIdPDO4.Values.Text = "Id PDO 4"
        Me.lblData4.AutoSize = False
        Me.lblData4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblData4.Location = New System.Drawing.Point(417, 105)
        Me.lblData4.Name = "lblData4"
        Me.lblData4.Size = New System.Drawing.Size(45, 21)
        Me.lblData4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblData4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData4.TabIndex = 131
        Me.lblData4.Values.Text = "DATA"
        Me.txtDataPDO4.Location = New System.Drawing.Point(468, 106)
        Me.txtDataPDO4.MaxLength = 5
        Me.txtDataPDO4.Name = "txtDataPDO4"
        Me.txtDataPDO4.Size = New System.Drawing.Size(46, 20)
        Me.txtDataPDO4.TabIndex = 133
        Me.txtDataPDO4.Text = "00"
        Me.txtDataPDO4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDataPDO4.AutoSize = False
        Me.lblDataPDO4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataPDO4.Location = New System.Drawing.Point(322, 106)
        Me.lblDataPDO4.Name = "lblDataPDO4"
        Me.lblDataPDO4.Size = New System.Drawing.Size(89, 21)
        Me.lblDataPDO4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataPDO4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPDO4.TabIndex = 132
        Me.lblDataPDO4.Values.Text = "Data PDO 4 :"
        Me.lblNumBytePDO4.AutoSize = False
        Me.lblNumBytePDO4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumBytePDO4.Location = New System.Drawing.Point(354, 79)
        Me.lblNumBytePDO4.Name = "lblNumBytePDO4"
        Me.lblNumBytePDO4.Size = New System.Drawing.Size(108, 21)
        Me.lblNumBytePDO4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumBytePDO4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumBytePDO4.TabIndex = 130
        Me.lblNumBytePDO4.Values.Text = "N^ Byte PDO 4 :"
        Me.txtNumBytePDO4.Location = New System.Drawing.Point(468, 80)
        Me.txtNumBytePDO4.MaxLength = 5
        Me.txtNumBytePDO4.Name = "txtNumBytePDO4"
        Me.txtNumBytePDO4.Size = New System.Drawing.Size(46, 20)
        Me.txtNumBytePDO4.TabIndex = 129
        Me.txtNumBytePDO4.Text = "0"
        Me.txtNumBytePDO4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chkIdPDO2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkIdPDO2.Location = New System.Drawing.Point(273, 4)
        Me.chkIdPDO2.Name = "chkIdPDO2"
        Me.chkIdPDO2.Size = New System.Drawing.Size(75, 20)
        Me.chkIdPDO2.TabIndex = 128
        Me.chkIdPDO2.Text = "Id PDO 2"
        Me.chkIdPDO2.Values.Text = "Id PDO 2"
        Me.lblData2.AutoSize = False
        Me.lblData2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblData2.Location = New System.Drawing.Point(417, 29)
        Me.lblData2.Name = "lblData2"
        Me.lblData2.Size = New System.Drawing.Size(45, 21)
        Me.lblData2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblData2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData2.TabIndex = 125
        Me.lblData2.Values.Text = "DATA"
        Me.txtDataPDO2.Location = New System.Drawing.Point(468, 30)
        Me.txtDataPDO2.MaxLength = 5
        Me.txtDataPDO2.Name = "txtDataPDO2"
        Me.txtDataPDO2.Size = New System.Drawing.Size(46, 20)
        Me.txtDataPDO2.TabIndex = 127
        Me.txtDataPDO2.Text = "00"
        Me.txtDataPDO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDataPDO2.AutoSize = False
        Me.lblDataPDO2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataPDO2.Location = New System.Drawing.Point(322, 30)
        Me.lblDataPDO2.Name = "lblDataPDO2"
        Me.lblDataPDO2.Size = New System.Drawing.Size(89, 21)
        Me.lblDataPDO2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataPDO2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPDO2.TabIndex = 126
        Me.lblDataPDO2.Values.Text = "Data PDO 2 :"
        Me.lblNumBytePDO2.AutoSize = False
        Me.lblNumBytePDO2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumBytePDO2.Location = New System.Drawing.Point(354, 3)
        Me.lblNumBytePDO2.Name = "lblNumBytePDO2"
        Me.lblNumBytePDO2.Size = New System.Drawing.Size(108, 21)
        Me.lblNumBytePDO2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumBytePDO2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumBytePDO2.TabIndex = 124
        Me.lblNumBytePDO2.Values.Text = "N^ Byte PDO 2 :"
        Me.txtNumBytePDO2.Location = New System.Drawing.Point(468, 4)
        Me.txtNumBytePDO2.MaxLength = 5
        Me.txtNumBytePDO2.Name = "txtNumBytePDO2"
        Me.txtNumBytePDO2.Size = New System.Drawing.Size(46, 20)
        Me.txtNumBytePDO2.TabIndex = 123
        Me.txtNumBytePDO2.Text = "0"
        Me.txtNumBytePDO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chkIdPDO3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkIdPDO3.Location = New System.Drawing.Point(3, 82)
        Me.chkIdPDO3.Name = "chkIdPDO3"
        Me.chkIdPDO3.Size = New System.Drawing.Size(75, 20)
        Me.chkIdPDO3.TabIndex = 122
        Me.chkIdPDO3.Text = "Id PDO 3"
        Me.chkIdPDO3.Values.Text = "Id PDO 3"
        Me.lblData3.AutoSize = False
        Me.lblData3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblData3.Location = New System.Drawing.Point(147, 107)
        Me.lblData3.Name = "lblData3"
        Me.lblData3.Size = New System.Drawing.Size(45, 21)
        Me.lblData3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblData3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData3.TabIndex = 119
        Me.lblData3.Values.Text = "DATA"
        Me.txtDataPDO3.Location = New System.Drawing.Point(198, 108)
        Me.txtDataPDO3.MaxLength = 5
        Me.txtDataPDO3.Name = "txtDataPDO3"
        Me.txtDataPDO3.Size = New System.Drawing.Size(46, 20)
        Me.txtDataPDO3.TabIndex = 121
        Me.txtDataPDO3.Text = "00"
        Me.txtDataPDO3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDataPDO3.AutoSize = False
        Me.lblDataPDO3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataPDO3.Location = New System.Drawing.Point(52, 108)
        Me.lblDataPDO3.Name = "lblDataPDO3"
        Me.lblDataPDO3.Size = New System.Drawing.Size(89, 21)
        Me.lblDataPDO3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataPDO3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPDO3.TabIndex = 120
        Me.lblDataPDO3.Values.Text = "Data PDO 3 :"
        Me.lblNumBytePDO3.AutoSize = False
        Me.lblNumBytePDO3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumBytePDO3.Location = New System.Drawing.Point(84, 81)
        Me.lblNumBytePDO3.Name = "lblNumBytePDO3"
        Me.lblNumBytePDO3.Size = New System.Drawing.Size(108, 21)
        Me.lblNumBytePDO3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumBytePDO3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumBytePDO3.TabIndex = 118
        Me.lblNumBytePDO3.Values.Text = "N^ Byte PDO 3 :"
        Me.txtNumBytePDO3.Location = New System.Drawing.Point(198, 82)
        Me.txtNumBytePDO3.MaxLength = 5
        Me.txtNumBytePDO3.Name = "txtNumBytePDO3"
        Me.txtNumBytePDO3.Size = New System.Drawing.Size(46, 20)
        Me.txtNumBytePDO3.TabIndex = 117
        Me.txtNumBytePDO3.Text = "0"
        Me.txtNumBytePDO3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chkIdPDO1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkIdPDO1.Location = New System.Drawing.Point(3, 3)
        Me.chkIdPDO1.Name = "chkIdPDO1"
        Me.chkIdPDO1.Size = New System.Drawing.Size(75, 20)
        Me.chkIdPDO1.TabIndex = 116
        Me.chkIdPDO1.Text = "Id PDO 1"
        Me.chkIdPDO1.Values.Text = "Id PDO 1"
        Me.lblData1.AutoSize = False
        Me.lblData1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblData1.Location = New System.Drawing.Point(147, 28)
        Me.lblData1.Name = "lblData1"
        Me.lblData1.Size = New System.Drawing.Size(45, 21)
        Me.lblData1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblData1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData1.TabIndex = 113
        Me.lblData1.Values.Text = "DATA"
        Me.txtDataPDO1.Location = New System.Drawing.Point(198, 29)
        Me.txtDataPDO1.MaxLength = 5
        Me.txtDataPDO1.Name = "txtDataPDO1"
        Me.txtDataPDO1.Size = New System.Drawing.Size(46, 20)
        Me.txtDataPDO1.TabIndex = 115
        Me.txtDataPDO1.Text = "00"
        Me.txtDataPDO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDataPDO1.AutoSize = False
        Me.lblDataPDO1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataPDO1.Location = New System.Drawing.Point(52, 29)
        Me.lblDataPDO1.Name = "lblDataPDO1"
        Me.lblDataPDO1.Size = New System.Drawing.Size(89, 21)
        Me.lblDataPDO1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataPDO1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPDO1.TabIndex = 114
        Me.lblDataPDO1.Values.Text = "Data PDO 1 :"
        Me.lblNumBytePDO1.AutoSize = False
        Me.lblNumBytePDO1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumBytePDO1.Location = New System.Drawing.Point(84, 2)
        Me.lblNumBytePDO1.Name = "lblNumBytePDO1"
        Me.lblNumBytePDO1.Size = New System.Drawing.Size(108, 21)
        Me.lblNumBytePDO1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumBytePDO1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumBytePDO1.TabIndex = 112
        Me.lblNumBytePDO1.Values.Text = "N^ Byte PDO 1 :"
        Me.txtNumBytePDO1.Location = New System.Drawing.Point(198, 3)
        Me.txtNumBytePDO1.MaxLength = 5
        Me.txtNumBytePDO1.Name = "txtNumBytePDO1"
        Me.txtNumBytePDO1.Size = New System.Drawing.Size(46, 20)
        Me.txtNumBytePDO1.TabIndex = 92
        Me.txtNumBytePDO1.Text = "0"
        Me.txtNumBytePDO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GroupBoxConfCAN.Location = New System.Drawing.Point(16, 54)
        Me.GroupBoxConfCAN.Name = "GroupBoxConfCAN"
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.btnCancellaXVarConfCan)
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.btnAggiungiXVarConfCan)
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.dgvVarConfCAN)
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.GroupBoxImpGenerali)
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.btnCancellaVarConfCan)
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.btnAggiungiVarConfCan)
        Me.GroupBoxConfCAN.Panel.Controls.Add(Me.gbImpVarConfCan)
        Me.GroupBoxConfCAN.Size = New System.Drawing.Size(824, 378)
        Me.GroupBoxConfCAN.TabIndex = 3
        Me.GroupBoxConfCAN.Text = "Configurazione CAN"
        Me.GroupBoxConfCAN.Values.Heading = "Configurazione CAN"
        Me.GroupBoxConfCAN.Values.Image = CType(resources.GetObject("GroupBoxConfCAN.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXVarConfCan.Enabled = False
        Me.btnCancellaXVarConfCan.Location = New System.Drawing.Point(398, 133)
        Me.btnCancellaXVarConfCan.Name = "btnCancellaXVarConfCan"
        Me.btnCancellaXVarConfCan.Size = New System.Drawing.Size(139, 27)
        Me.btnCancellaXVarConfCan.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaXVarConfCan.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaXVarConfCan.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaXVarConfCan.TabIndex = 146
        Me.btnCancellaXVarConfCan.Values.Image = CType(resources.GetObject("btnCancellaXVarConfCan.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXVarConfCan.Values.Text = "Cancella X Variabili"
        Me.btnAggiungiXVarConfCan.Location = New System.Drawing.Point(398, 68)
        Me.btnAggiungiXVarConfCan.Name = "btnAggiungiXVarConfCan"
        Me.btnAggiungiXVarConfCan.Size = New System.Drawing.Size(139, 27)
        Me.btnAggiungiXVarConfCan.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiXVarConfCan.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiXVarConfCan.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiXVarConfCan.TabIndex = 145
        Me.btnAggiungiXVarConfCan.Values.Image = CType(resources.GetObject("btnAggiungiXVarConfCan.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiXVarConfCan.Values.Text = "Aggiungi X Variabili"
        Me.dgvVarConfCAN.AllowUserToAddRows = False
        Me.dgvVarConfCAN.AllowUserToDeleteRows = False
        Me.dgvVarConfCAN.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvVarConfCAN.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvVarConfCAN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVarConfCAN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdVarConfig, Me.ColNomeVarConfig, Me.ColSerVarConfig, Me.ColIndVarConfig})
        Me.dgvVarConfCAN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvVarConfCAN.Location = New System.Drawing.Point(7, 7)
        Me.dgvVarConfCAN.MultiSelect = False
        Me.dgvVarConfCAN.Name = "dgvVarConfCAN"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVarConfCAN.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvVarConfCAN.RowHeadersVisible = False
        Me.dgvVarConfCAN.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvVarConfCAN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVarConfCAN.Size = New System.Drawing.Size(385, 179)
        Me.dgvVarConfCAN.TabIndex = 144
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIdVarConfig.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColIdVarConfig.HeaderText = "Id Var"
        Me.ColIdVarConfig.Name = "ColIdVarConfig"
        Me.ColIdVarConfig.ReadOnly = True
        Me.ColIdVarConfig.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColIdVarConfig.Width = 50
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNomeVarConfig.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColNomeVarConfig.HeaderText = "Nome Variabile"
        Me.ColNomeVarConfig.MaxInputLength = 20
        Me.ColNomeVarConfig.Name = "ColNomeVarConfig"
        Me.ColNomeVarConfig.Width = 155
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSerVarConfig.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColSerVarConfig.HeaderText = "Seriale"
        Me.ColSerVarConfig.MaxInputLength = 5
        Me.ColSerVarConfig.Name = "ColSerVarConfig"
        Me.ColSerVarConfig.ReadOnly = True
        Me.ColSerVarConfig.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSerVarConfig.Width = 85
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIndVarConfig.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColIndVarConfig.HeaderText = "Indirizzo"
        Me.ColIndVarConfig.MaxInputLength = 5
        Me.ColIndVarConfig.Name = "ColIndVarConfig"
        Me.ColIndVarConfig.ReadOnly = True
        Me.ColIndVarConfig.Width = 70
        Me.GroupBoxImpGenerali.Location = New System.Drawing.Point(18, 192)
        Me.GroupBoxImpGenerali.Name = "GroupBoxImpGenerali"
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblUDMTimeMonitor)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblCANTimeMonitor)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblCANSyncNum)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblUDMSyncNum)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.txtCANTimeMonitor)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.txtCANSyncNum)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblUDMCanTimeRec)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblCANTimeRecovery)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.txtCANTimeRecovery)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblUDMTimeUpdateOut)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblCANTimeUpdateOut)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.txtCANTimeUpdateOut)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblUDMLifeTime)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblCANLifeTime)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.txtCANLifeTime)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblUDMGuardTime)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.lblCANGuardTime)
        Me.GroupBoxImpGenerali.Panel.Controls.Add(Me.txtCANGuardTime)
        Me.GroupBoxImpGenerali.Size = New System.Drawing.Size(796, 145)
        Me.GroupBoxImpGenerali.TabIndex = 2
        Me.GroupBoxImpGenerali.Text = "Impostazioni Generali CAN"
        Me.GroupBoxImpGenerali.Values.Heading = "Impostazioni Generali CAN"
        Me.GroupBoxImpGenerali.Values.Image = CType(resources.GetObject("GroupBoxImpGenerali.Values.Image"), System.Drawing.Image)
        Me.lblUDMTimeMonitor.AutoSize = False
        Me.lblUDMTimeMonitor.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimeMonitor.Location = New System.Drawing.Point(583, 76)
        Me.lblUDMTimeMonitor.Name = "lblUDMTimeMonitor"
        Me.lblUDMTimeMonitor.Size = New System.Drawing.Size(84, 21)
        Me.lblUDMTimeMonitor.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimeMonitor.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimeMonitor.TabIndex = 110
        Me.lblUDMTimeMonitor.Values.Text = "decimi >= 2"
        Me.lblCANTimeMonitor.AutoSize = False
        Me.lblCANTimeMonitor.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCANTimeMonitor.Location = New System.Drawing.Point(390, 76)
        Me.lblCANTimeMonitor.Name = "lblCANTimeMonitor"
        Me.lblCANTimeMonitor.Size = New System.Drawing.Size(143, 21)
        Me.lblCANTimeMonitor.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCANTimeMonitor.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCANTimeMonitor.TabIndex = 109
        Me.lblCANTimeMonitor.Values.Text = "CAN Time Monitor : "
        Me.lblCANSyncNum.AutoSize = False
        Me.lblCANSyncNum.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCANSyncNum.Location = New System.Drawing.Point(125, 76)
        Me.lblCANSyncNum.Name = "lblCANSyncNum"
        Me.lblCANSyncNum.Size = New System.Drawing.Size(129, 21)
        Me.lblCANSyncNum.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCANSyncNum.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCANSyncNum.TabIndex = 108
        Me.lblCANSyncNum.Values.Text = "CAN Sync Num : "
        Me.lblUDMSyncNum.AutoSize = False
        Me.lblUDMSyncNum.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMSyncNum.Location = New System.Drawing.Point(304, 76)
        Me.lblUDMSyncNum.Name = "lblUDMSyncNum"
        Me.lblUDMSyncNum.Size = New System.Drawing.Size(84, 21)
        Me.lblUDMSyncNum.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMSyncNum.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMSyncNum.TabIndex = 107
        Me.lblUDMSyncNum.Values.Text = "Factor"
        Me.txtCANTimeMonitor.Location = New System.Drawing.Point(533, 76)
        Me.txtCANTimeMonitor.MaxLength = 5
        Me.txtCANTimeMonitor.Name = "txtCANTimeMonitor"
        Me.txtCANTimeMonitor.Size = New System.Drawing.Size(50, 20)
        Me.txtCANTimeMonitor.TabIndex = 106
        Me.txtCANTimeMonitor.Text = "0"
        Me.txtCANTimeMonitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCANSyncNum.Location = New System.Drawing.Point(254, 76)
        Me.txtCANSyncNum.MaxLength = 5
        Me.txtCANSyncNum.Name = "txtCANSyncNum"
        Me.txtCANSyncNum.Size = New System.Drawing.Size(50, 20)
        Me.txtCANSyncNum.TabIndex = 105
        Me.txtCANSyncNum.Text = "0"
        Me.txtCANSyncNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMCanTimeRec.AutoSize = False
        Me.lblUDMCanTimeRec.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMCanTimeRec.Location = New System.Drawing.Point(583, 50)
        Me.lblUDMCanTimeRec.Name = "lblUDMCanTimeRec"
        Me.lblUDMCanTimeRec.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMCanTimeRec.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMCanTimeRec.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMCanTimeRec.TabIndex = 101
        Me.lblUDMCanTimeRec.Values.Text = "decimi"
        Me.lblCANTimeRecovery.AutoSize = False
        Me.lblCANTimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCANTimeRecovery.Location = New System.Drawing.Point(390, 50)
        Me.lblCANTimeRecovery.Name = "lblCANTimeRecovery"
        Me.lblCANTimeRecovery.Size = New System.Drawing.Size(143, 21)
        Me.lblCANTimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCANTimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCANTimeRecovery.TabIndex = 99
        Me.lblCANTimeRecovery.Values.Text = "CAN Time Recovery :  "
        Me.txtCANTimeRecovery.Location = New System.Drawing.Point(533, 50)
        Me.txtCANTimeRecovery.MaxLength = 5
        Me.txtCANTimeRecovery.Name = "txtCANTimeRecovery"
        Me.txtCANTimeRecovery.Size = New System.Drawing.Size(50, 20)
        Me.txtCANTimeRecovery.TabIndex = 100
        Me.txtCANTimeRecovery.Text = "0"
        Me.txtCANTimeRecovery.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimeUpdateOut.AutoSize = False
        Me.lblUDMTimeUpdateOut.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimeUpdateOut.Location = New System.Drawing.Point(583, 24)
        Me.lblUDMTimeUpdateOut.Name = "lblUDMTimeUpdateOut"
        Me.lblUDMTimeUpdateOut.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimeUpdateOut.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimeUpdateOut.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimeUpdateOut.TabIndex = 98
        Me.lblUDMTimeUpdateOut.Values.Text = "usec"
        Me.lblCANTimeUpdateOut.AutoSize = False
        Me.lblCANTimeUpdateOut.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCANTimeUpdateOut.Location = New System.Drawing.Point(390, 24)
        Me.lblCANTimeUpdateOut.Name = "lblCANTimeUpdateOut"
        Me.lblCANTimeUpdateOut.Size = New System.Drawing.Size(143, 21)
        Me.lblCANTimeUpdateOut.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCANTimeUpdateOut.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCANTimeUpdateOut.TabIndex = 96
        Me.lblCANTimeUpdateOut.Values.Text = "CAN Time Update Out :  "
        Me.txtCANTimeUpdateOut.Location = New System.Drawing.Point(533, 24)
        Me.txtCANTimeUpdateOut.MaxLength = 5
        Me.txtCANTimeUpdateOut.Name = "txtCANTimeUpdateOut"
        Me.txtCANTimeUpdateOut.Size = New System.Drawing.Size(50, 20)
        Me.txtCANTimeUpdateOut.TabIndex = 97
        Me.txtCANTimeUpdateOut.Text = "0"
        Me.txtCANTimeUpdateOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMLifeTime.AutoSize = False
        Me.lblUDMLifeTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMLifeTime.Location = New System.Drawing.Point(304, 50)
        Me.lblUDMLifeTime.Name = "lblUDMLifeTime"
        Me.lblUDMLifeTime.Size = New System.Drawing.Size(84, 21)
        Me.lblUDMLifeTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMLifeTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMLifeTime.TabIndex = 95
        Me.lblUDMLifeTime.Values.Text = "Factor"
        Me.lblCANLifeTime.AutoSize = False
        Me.lblCANLifeTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCANLifeTime.Location = New System.Drawing.Point(125, 50)
        Me.lblCANLifeTime.Name = "lblCANLifeTime"
        Me.lblCANLifeTime.Size = New System.Drawing.Size(129, 21)
        Me.lblCANLifeTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCANLifeTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCANLifeTime.TabIndex = 93
        Me.lblCANLifeTime.Values.Text = "CAN Life Time : "
        Me.txtCANLifeTime.Location = New System.Drawing.Point(254, 50)
        Me.txtCANLifeTime.MaxLength = 5
        Me.txtCANLifeTime.Name = "txtCANLifeTime"
        Me.txtCANLifeTime.Size = New System.Drawing.Size(50, 20)
        Me.txtCANLifeTime.TabIndex = 94
        Me.txtCANLifeTime.Text = "0"
        Me.txtCANLifeTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMGuardTime.AutoSize = False
        Me.lblUDMGuardTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMGuardTime.Location = New System.Drawing.Point(304, 24)
        Me.lblUDMGuardTime.Name = "lblUDMGuardTime"
        Me.lblUDMGuardTime.Size = New System.Drawing.Size(84, 21)
        Me.lblUDMGuardTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMGuardTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMGuardTime.TabIndex = 92
        Me.lblUDMGuardTime.Values.Text = "msec"
        Me.lblCANGuardTime.AutoSize = False
        Me.lblCANGuardTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCANGuardTime.Location = New System.Drawing.Point(125, 24)
        Me.lblCANGuardTime.Name = "lblCANGuardTime"
        Me.lblCANGuardTime.Size = New System.Drawing.Size(129, 21)
        Me.lblCANGuardTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
    End Sub

End Class
