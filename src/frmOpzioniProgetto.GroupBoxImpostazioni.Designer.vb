Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        '
        'lblUDMTimePaginaIniziale
        '
        Me.lblUDMTimePaginaIniziale.Values.Text = "msec"
        '
        'lblSetCaratteri
        '
        Me.lblSetCaratteri.AutoSize = False
        Me.lblSetCaratteri.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSetCaratteri.Location = New System.Drawing.Point(3, 113)
        Me.lblSetCaratteri.Name = "lblSetCaratteri"
        Me.lblSetCaratteri.Size = New System.Drawing.Size(139, 21)
        Me.lblSetCaratteri.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSetCaratteri.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSetCaratteri.TabIndex = 27
        Me.lblSetCaratteri.Values.Text = "Set Caratteri :"
        '
        'cmbSetCaratteri
        '
        Me.cmbSetCaratteri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetCaratteri.DropDownWidth = 194
        Me.cmbSetCaratteri.Location = New System.Drawing.Point(154, 113)
        Me.cmbSetCaratteri.Name = "cmbSetCaratteri"
        Me.cmbSetCaratteri.Size = New System.Drawing.Size(72, 21)
        Me.cmbSetCaratteri.TabIndex = 24
        '
        'lblUDMAlarmScroll
        '
        Me.lblUDMAlarmScroll.AutoSize = False
        Me.lblUDMAlarmScroll.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMAlarmScroll.Location = New System.Drawing.Point(226, 61)
        Me.lblUDMAlarmScroll.Name = "lblUDMAlarmScroll"
        Me.lblUDMAlarmScroll.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMAlarmScroll.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMAlarmScroll.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMAlarmScroll.TabIndex = 23
        Me.lblUDMAlarmScroll.Values.Text = "sec"
        '
        'cmbMainCOM
        '
        Me.cmbMainCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMainCOM.DropDownWidth = 194
        Me.cmbMainCOM.Location = New System.Drawing.Point(154, 35)
        Me.cmbMainCOM.Name = "cmbMainCOM"
        Me.cmbMainCOM.Size = New System.Drawing.Size(106, 21)
        Me.cmbMainCOM.TabIndex = 21
        '
        'cmbPaginaIniziale
        '
        Me.cmbPaginaIniziale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaginaIniziale.DropDownWidth = 194
        Me.cmbPaginaIniziale.Location = New System.Drawing.Point(154, 87)
        Me.cmbPaginaIniziale.Name = "cmbPaginaIniziale"
        Me.cmbPaginaIniziale.Size = New System.Drawing.Size(72, 21)
        Me.cmbPaginaIniziale.TabIndex = 20
        '
        'cmbAlarmScroll
        '
        Me.cmbAlarmScroll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlarmScroll.DropDownWidth = 194
        Me.cmbAlarmScroll.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cmbAlarmScroll.Location = New System.Drawing.Point(154, 61)
        Me.cmbAlarmScroll.Name = "cmbAlarmScroll"
        Me.cmbAlarmScroll.Size = New System.Drawing.Size(72, 21)
        Me.cmbAlarmScroll.TabIndex = 18
        '
        'txtTimePaginaIniziale
        '
        Me.txtTimePaginaIniziale.Location = New System.Drawing.Point(180, 139)
        Me.txtTimePaginaIniziale.MaxLength = 5
        Me.txtTimePaginaIniziale.Name = "txtTimePaginaIniziale"
        Me.txtTimePaginaIniziale.Size = New System.Drawing.Size(46, 20)
        Me.txtTimePaginaIniziale.TabIndex = 14
        Me.txtTimePaginaIniziale.Text = "0"
        Me.txtTimePaginaIniziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescrizioneProgetto
        '
        Me.txtDescrizioneProgetto.Location = New System.Drawing.Point(148, 3)
        Me.txtDescrizioneProgetto.MaxLength = 40
        Me.txtDescrizioneProgetto.Name = "txtDescrizioneProgetto"
        Me.txtDescrizioneProgetto.Size = New System.Drawing.Size(426, 20)
        Me.txtDescrizioneProgetto.TabIndex = 12
        Me.txtDescrizioneProgetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPaginaIniziale
        '
        Me.lblPaginaIniziale.AutoSize = False
        Me.lblPaginaIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPaginaIniziale.Location = New System.Drawing.Point(3, 87)
        Me.lblPaginaIniziale.Name = "lblPaginaIniziale"
        Me.lblPaginaIniziale.Size = New System.Drawing.Size(139, 21)
        Me.lblPaginaIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPaginaIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPaginaIniziale.TabIndex = 19
        Me.lblPaginaIniziale.Values.Text = "Pagina Iniziale :"
        '
        'lblAlarmScroll
        '
        Me.lblAlarmScroll.AutoSize = False
        Me.lblAlarmScroll.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAlarmScroll.Location = New System.Drawing.Point(3, 61)
        Me.lblAlarmScroll.Name = "lblAlarmScroll"
        Me.lblAlarmScroll.Size = New System.Drawing.Size(139, 21)
        Me.lblAlarmScroll.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAlarmScroll.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAlarmScroll.TabIndex = 17
        Me.lblAlarmScroll.Values.Text = "Scroll degli Allarmi :"
        '
        'lblMainCOM
        '
        Me.lblMainCOM.AutoSize = False
        Me.lblMainCOM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMainCOM.Location = New System.Drawing.Point(3, 35)
        Me.lblMainCOM.Name = "lblMainCOM"
        Me.lblMainCOM.Size = New System.Drawing.Size(139, 21)
        Me.lblMainCOM.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMainCOM.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMainCOM.TabIndex = 13
        Me.lblMainCOM.Values.Text = "Porta COM Principale :"
        '
        'lblDescrizioneProgetto
        '
        Me.lblDescrizioneProgetto.AutoSize = False
        Me.lblDescrizioneProgetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDescrizioneProgetto.Location = New System.Drawing.Point(3, 3)
        Me.lblDescrizioneProgetto.Name = "lblDescrizioneProgetto"
        Me.lblDescrizioneProgetto.Size = New System.Drawing.Size(139, 21)
        Me.lblDescrizioneProgetto.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDescrizioneProgetto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDescrizioneProgetto.TabIndex = 11
        Me.lblDescrizioneProgetto.Values.Text = "Descrizione :"
        '
        'PanelTimCntInp
        '
        Me.PanelTimCntInp.Controls.Add(Me.btnParamFIFO)
        Me.PanelTimCntInp.Controls.Add(Me.chkUseFilter)
        Me.PanelTimCntInp.Controls.Add(Me.lblUgualeINP)
        Me.PanelTimCntInp.Controls.Add(Me.lblUgualeCNT)
        Me.PanelTimCntInp.Controls.Add(Me.lblUgualeTIM)
        Me.PanelTimCntInp.Controls.Add(Me.lblUDM_TimePWD)
        Me.PanelTimCntInp.Controls.Add(Me.txtTimePWD)
        Me.PanelTimCntInp.Controls.Add(Me.lblTimePWD)
        Me.PanelTimCntInp.Controls.Add(Me.lblInfoTimer)
        Me.PanelTimCntInp.Controls.Add(Me.lblTimer)
        Me.PanelTimCntInp.Controls.Add(Me.lblContatori)
        Me.PanelTimCntInp.Controls.Add(Me.lblFiltri)
        Me.PanelTimCntInp.Controls.Add(Me.lblTim)
        Me.PanelTimCntInp.Controls.Add(Me.lblCnt)
        Me.PanelTimCntInp.Controls.Add(Me.lblInp)
        Me.PanelTimCntInp.Controls.Add(Me.cmbTimer)
        Me.PanelTimCntInp.Controls.Add(Me.cmbContatori)
        Me.PanelTimCntInp.Controls.Add(Me.cmbFiltri)
        Me.PanelTimCntInp.Controls.Add(Me.cmbTipoFiltri)
        Me.PanelTimCntInp.Controls.Add(Me.cmbTipoTimer)
        Me.PanelTimCntInp.Controls.Add(Me.cmbTipoContatori)
        Me.PanelTimCntInp.Controls.Add(Me.lblTCiclo)
        Me.PanelTimCntInp.Controls.Add(Me.cmbTCiclo)
        Me.PanelTimCntInp.Controls.Add(Me.lblUDM_TCiclo)
        Me.PanelTimCntInp.Location = New System.Drawing.Point(0, 188)
        Me.PanelTimCntInp.Name = "PanelTimCntInp"
        Me.PanelTimCntInp.Size = New System.Drawing.Size(519, 149)
        Me.PanelTimCntInp.TabIndex = 69
        '
        'btnParamFIFO
        '
        Me.btnParamFIFO.Location = New System.Drawing.Point(174, 120)
        Me.btnParamFIFO.Name = "btnParamFIFO"
        Me.btnParamFIFO.Size = New System.Drawing.Size(192, 24)
        Me.btnParamFIFO.TabIndex = 69
        Me.btnParamFIFO.Values.Text = "Parametri FIFO [ F6 ]"
        '
        'chkUseFilter
        '
        Me.chkUseFilter.AutoSize = False
        Me.chkUseFilter.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkUseFilter.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkUseFilter.Location = New System.Drawing.Point(402, 54)
        Me.chkUseFilter.Name = "chkUseFilter"
        Me.chkUseFilter.Size = New System.Drawing.Size(118, 20)
        Me.chkUseFilter.TabIndex = 49
        Me.chkUseFilter.Text = "Abilitazione Filtri"
        Me.chkUseFilter.Values.Text = "Abilitazione Filtri"
        '
        'lblUgualeINP
        '
        Me.lblUgualeINP.AutoSize = False
        Me.lblUgualeINP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUgualeINP.Location = New System.Drawing.Point(300, 53)
        Me.lblUgualeINP.Name = "lblUgualeINP"
        Me.lblUgualeINP.Size = New System.Drawing.Size(15, 21)
        Me.lblUgualeINP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUgualeINP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUgualeINP.TabIndex = 48
        Me.lblUgualeINP.Values.Text = "="
        '
        'lblUgualeCNT
        '
        Me.lblUgualeCNT.AutoSize = False
        Me.lblUgualeCNT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUgualeCNT.Location = New System.Drawing.Point(365, 95)
        Me.lblUgualeCNT.Name = "lblUgualeCNT"
        Me.lblUgualeCNT.Size = New System.Drawing.Size(15, 21)
        Me.lblUgualeCNT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUgualeCNT.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUgualeCNT.TabIndex = 47
        Me.lblUgualeCNT.Values.Text = "="
        '
        'lblUgualeTIM
        '
        Me.lblUgualeTIM.AutoSize = False
        Me.lblUgualeTIM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUgualeTIM.Location = New System.Drawing.Point(365, 74)
        Me.lblUgualeTIM.Name = "lblUgualeTIM"
        Me.lblUgualeTIM.Size = New System.Drawing.Size(15, 21)
        Me.lblUgualeTIM.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUgualeTIM.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUgualeTIM.TabIndex = 46
        Me.lblUgualeTIM.Values.Text = "="
        '
        'lblUDM_TimePWD
        '
        Me.lblUDM_TimePWD.AutoSize = False
        Me.lblUDM_TimePWD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDM_TimePWD.Location = New System.Drawing.Point(226, 27)
        Me.lblUDM_TimePWD.Name = "lblUDM_TimePWD"
        Me.lblUDM_TimePWD.Size = New System.Drawing.Size(45, 21)
        Me.lblUDM_TimePWD.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDM_TimePWD.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDM_TimePWD.TabIndex = 45
        Me.lblUDM_TimePWD.Values.Text = "sec"
        '
        'txtTimePWD
        '
        Me.txtTimePWD.Location = New System.Drawing.Point(154, 27)
        Me.txtTimePWD.MaxLength = 5
        Me.txtTimePWD.Name = "txtTimePWD"
        Me.txtTimePWD.Size = New System.Drawing.Size(72, 20)
        Me.txtTimePWD.TabIndex = 44
        Me.txtTimePWD.Text = "0"
        Me.txtTimePWD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimePWD
        '
        Me.lblTimePWD.AutoSize = False
        Me.lblTimePWD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimePWD.Location = New System.Drawing.Point(3, 27)
        Me.lblTimePWD.Name = "lblTimePWD"
        Me.lblTimePWD.Size = New System.Drawing.Size(139, 21)
        Me.lblTimePWD.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimePWD.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimePWD.TabIndex = 43
        Me.lblTimePWD.Values.Text = "Tempo PWD Attiva :"
        '
        'lblInfoTimer
        '
        Me.lblInfoTimer.AutoSize = False
        Me.lblInfoTimer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblInfoTimer.Location = New System.Drawing.Point(3, 122)
        Me.lblInfoTimer.Name = "lblInfoTimer"
        Me.lblInfoTimer.Size = New System.Drawing.Size(511, 21)
        Me.lblInfoTimer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoTimer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoTimer.TabIndex = 42
        Me.lblInfoTimer.Values.Image = CType(resources.GetObject("lblInfoTimer.Values.Image"), System.Drawing.Image)
        Me.lblInfoTimer.Values.Text = "N.B. : I Timer dal 32 al 63 sono attivi solamente all' Eccitazione !"
        Me.lblInfoTimer.Visible = False
        '
        'lblTimer
        '
        Me.lblTimer.AutoSize = False
        Me.lblTimer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimer.Location = New System.Drawing.Point(4, 74)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(162, 21)
        Me.lblTimer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimer.TabIndex = 30
        Me.lblTimer.Values.Text = "Funzionamento TIMER"
        '
        'lblContatori
        '
        Me.lblContatori.AutoSize = False
        Me.lblContatori.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblContatori.Location = New System.Drawing.Point(4, 95)
        Me.lblContatori.Name = "lblContatori"
        Me.lblContatori.Size = New System.Drawing.Size(162, 21)
        Me.lblContatori.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblContatori.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblContatori.TabIndex = 31
        Me.lblContatori.Values.Text = "Funzionamento Contatori"
        '
        'lblFiltri
        '
        Me.lblFiltri.AutoSize = False
        Me.lblFiltri.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFiltri.Location = New System.Drawing.Point(4, 53)
        Me.lblFiltri.Name = "lblFiltri"
        Me.lblFiltri.Size = New System.Drawing.Size(162, 21)
        Me.lblFiltri.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFiltri.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFiltri.TabIndex = 32
        Me.lblFiltri.Values.Text = "Valore Filtri d'Ingresso"
        '
        'lblTim
        '
        Me.lblTim.AutoSize = False
        Me.lblTim.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTim.Location = New System.Drawing.Point(167, 74)
        Me.lblTim.Name = "lblTim"
        Me.lblTim.Size = New System.Drawing.Size(45, 21)
        Me.lblTim.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTim.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTim.TabIndex = 33
        Me.lblTim.Values.Text = ": TIM"
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = False
        Me.lblCnt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCnt.Location = New System.Drawing.Point(167, 95)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(45, 21)
        Me.lblCnt.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCnt.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCnt.TabIndex = 34
        Me.lblCnt.Values.Text = ": CNT"
        '
        'lblInp
        '
        Me.lblInp.AutoSize = False
        Me.lblInp.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInp.Location = New System.Drawing.Point(167, 53)
        Me.lblInp.Name = "lblInp"
        Me.lblInp.Size = New System.Drawing.Size(45, 21)
        Me.lblInp.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInp.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInp.TabIndex = 35
        Me.lblInp.Values.Text = ": INP"
        '
        'cmbTimer
        '
        Me.cmbTimer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimer.DropDownWidth = 194
        Me.cmbTimer.Location = New System.Drawing.Point(212, 74)
        Me.cmbTimer.Name = "cmbTimer"
        Me.cmbTimer.Size = New System.Drawing.Size(154, 21)
        Me.cmbTimer.TabIndex = 36
        '
        'cmbContatori
        '
        Me.cmbContatori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContatori.DropDownWidth = 194
        Me.cmbContatori.Location = New System.Drawing.Point(212, 95)
        Me.cmbContatori.Name = "cmbContatori"
        Me.cmbContatori.Size = New System.Drawing.Size(154, 21)
        Me.cmbContatori.TabIndex = 37
        '
        'cmbFiltri
        '
        Me.cmbFiltri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltri.DropDownWidth = 194
        Me.cmbFiltri.Location = New System.Drawing.Point(212, 53)
        Me.cmbFiltri.Name = "cmbFiltri"
        Me.cmbFiltri.Size = New System.Drawing.Size(88, 21)
        Me.cmbFiltri.TabIndex = 38
        '
        'cmbTipoFiltri
        '
        Me.cmbTipoFiltri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoFiltri.DropDownWidth = 194
        Me.cmbTipoFiltri.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbTipoFiltri.Location = New System.Drawing.Point(315, 53)
        Me.cmbTipoFiltri.Name = "cmbTipoFiltri"
        Me.cmbTipoFiltri.Size = New System.Drawing.Size(88, 21)
        Me.cmbTipoFiltri.TabIndex = 39
        '
        'cmbTipoTimer
        '
        Me.cmbTipoTimer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoTimer.DropDownWidth = 194
        Me.cmbTipoTimer.Location = New System.Drawing.Point(380, 74)
        Me.cmbTipoTimer.Name = "cmbTipoTimer"
        Me.cmbTipoTimer.Size = New System.Drawing.Size(136, 21)
        Me.cmbTipoTimer.TabIndex = 41
        '
        'cmbTipoContatori
        '
        Me.cmbTipoContatori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoContatori.DropDownWidth = 194
        Me.cmbTipoContatori.Location = New System.Drawing.Point(380, 95)
        Me.cmbTipoContatori.Name = "cmbTipoContatori"
        Me.cmbTipoContatori.Size = New System.Drawing.Size(136, 21)
        Me.cmbTipoContatori.TabIndex = 40
        '
        'lblTCiclo
        '
        Me.lblTCiclo.AutoSize = False
        Me.lblTCiclo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTCiclo.Location = New System.Drawing.Point(3, 2)
        Me.lblTCiclo.Name = "lblTCiclo"
        Me.lblTCiclo.Size = New System.Drawing.Size(139, 21)
        Me.lblTCiclo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTCiclo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTCiclo.TabIndex = 15
        Me.lblTCiclo.Values.Text = "Tempo di Ciclo :"
        '
        'cmbTCiclo
        '
        Me.cmbTCiclo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTCiclo.DropDownWidth = 194
        Me.cmbTCiclo.Items.AddRange(New Object() {"1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9", "2.0", "2.5", "3.0", "3.5", "4.0", "4.5", "5.0", "5.5", "6.0", "6.5", "7.0", "7.5", "8.0", "8.5", "9.0", "9.5", "10.0", "11.0", "12.0", "13.0", "14.0", "15.0", "16.0", "17.0", "18.0", "19.0", "20.0", "21.0", "22.0", "23.0", "24.0", "25.0", "26.0", "27.0", "28.0", "29.0", "30.0"})
        Me.cmbTCiclo.Location = New System.Drawing.Point(154, 2)
        Me.cmbTCiclo.Name = "cmbTCiclo"
        Me.cmbTCiclo.Size = New System.Drawing.Size(72, 21)
        Me.cmbTCiclo.TabIndex = 16
        '
        'lblUDM_TCiclo
        '
        Me.lblUDM_TCiclo.AutoSize = False
        Me.lblUDM_TCiclo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDM_TCiclo.Location = New System.Drawing.Point(226, 2)
        Me.lblUDM_TCiclo.Name = "lblUDM_TCiclo"
        Me.lblUDM_TCiclo.Size = New System.Drawing.Size(45, 21)
        Me.lblUDM_TCiclo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDM_TCiclo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDM_TCiclo.TabIndex = 22
        Me.lblUDM_TCiclo.Values.Text = "msec"
        '
        'GroupBoxImpostazioni
        '
        Me.GroupBoxImpostazioni.Location = New System.Drawing.Point(580, 1)
        Me.GroupBoxImpostazioni.Name = "GroupBoxImpostazioni"
        '
        'GroupBoxImpostazioni.Panel
        '
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkEnaEthernet)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkCambioPaginaProgressivo)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.lblTimePID)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkTimePID)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkAlarmKeys)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkBeepEEprom)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkMultiPLC)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkMultiPort)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkDisplayRemoto)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkEnaMotor1)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkBackAlr)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkWr06)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkNumkey)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkLedAlarm)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkDAC)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkBeepAlarm)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkBeeper)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkEnaMotor0)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkPolarAD)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkStoricoAlr)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkShowVers)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkEnaPWM)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkLocal)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkPipeline)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkClock)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkPipeHex)
        Me.GroupBoxImpostazioni.Size = New System.Drawing.Size(237, 247)
        Me.GroupBoxImpostazioni.TabIndex = 57
        Me.GroupBoxImpostazioni.Text = "Impostazioni"
        Me.GroupBoxImpostazioni.Values.Heading = "Impostazioni"
        Me.GroupBoxImpostazioni.Values.Image = CType(resources.GetObject("GroupBoxImpostazioni.Values.Image"), System.Drawing.Image)
        '
        'chkCambioPaginaProgressivo
        '
        Me.chkCambioPaginaProgressivo.AutoSize = False
        Me.chkCambioPaginaProgressivo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkCambioPaginaProgressivo.Location = New System.Drawing.Point(10, 201)
        Me.chkCambioPaginaProgressivo.Name = "chkCambioPaginaProgressivo"
        Me.chkCambioPaginaProgressivo.Size = New System.Drawing.Size(214, 20)
        Me.chkCambioPaginaProgressivo.TabIndex = 24
        Me.chkCambioPaginaProgressivo.Text = "Cambio Pagina Progressivo"
        Me.chkCambioPaginaProgressivo.Values.Text = "Cambio Pagina Progressivo"
        '
        'lblTimePID
        '
        Me.lblTimePID.Enabled = False
        Me.lblTimePID.Images.CheckedDisabled = My.Resources.Resources.Info16
        Me.lblTimePID.Images.CheckedNormal = My.Resources.Resources.Info16
        Me.lblTimePID.Images.CheckedPressed = My.Resources.Resources.Info16
        Me.lblTimePID.Images.CheckedTracking = My.Resources.Resources.Info16
        Me.lblTimePID.Images.Common = My.Resources.Resources.Info16
        Me.lblTimePID.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimePID.Location = New System.Drawing.Point(86, 201)
        Me.lblTimePID.Name = "lblTimePID"
        Me.lblTimePID.Size = New System.Drawing.Size(123, 20)
        Me.lblTimePID.StateCommon.Image.Effect = ComponentFactory.Krypton.Toolkit.PaletteImageEffect.Normal
        Me.lblTimePID.StateNormal.Image.Effect = ComponentFactory.Krypton.Toolkit.PaletteImageEffect.Normal
        Me.lblTimePID.TabIndex = 23
        Me.lblTimePID.Text = "[ON = 1/100 sec.]"
        Me.lblTimePID.Values.Text = "[ON = 1/100 sec.]"
        '
        'chkTimePID
        '
        Me.chkTimePID.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkTimePID.Location = New System.Drawing.Point(10, 201)
        Me.chkTimePID.Name = "chkTimePID"
        Me.chkTimePID.Size = New System.Drawing.Size(72, 20)
        Me.chkTimePID.TabIndex = 22
        Me.chkTimePID.Text = "Time PID"
        Me.chkTimePID.Values.Text = "Time PID"
        '
        'chkAlarmKeys
        '
        Me.chkAlarmKeys.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAlarmKeys.Location = New System.Drawing.Point(10, 102)
        Me.chkAlarmKeys.Name = "chkAlarmKeys"
        Me.chkAlarmKeys.Size = New System.Drawing.Size(84, 20)
        Me.chkAlarmKeys.TabIndex = 21
        Me.chkAlarmKeys.Text = "Alarm Keys"
        Me.chkAlarmKeys.Values.Text = "Alarm Keys"
        '
        'chkBeepEEprom
        '
        Me.chkBeepEEprom.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkBeepEEprom.Location = New System.Drawing.Point(10, 42)
        Me.chkBeepEEprom.Name = "chkBeepEEprom"
        Me.chkBeepEEprom.Size = New System.Drawing.Size(96, 20)
        Me.chkBeepEEprom.TabIndex = 20
        Me.chkBeepEEprom.Text = "Beep EEprom"
        Me.chkBeepEEprom.Values.Text = "Beep EEprom"
        '
        'chkMultiPLC
        '
        Me.chkMultiPLC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkMultiPLC.Location = New System.Drawing.Point(119, 41)
        Me.chkMultiPLC.Name = "chkMultiPLC"
        Me.chkMultiPLC.Size = New System.Drawing.Size(76, 20)
        Me.chkMultiPLC.TabIndex = 2
        Me.chkMultiPLC.Text = "Multi PLC"
        Me.chkMultiPLC.Values.Text = "Multi PLC"
        '
        'chkMultiPort
        '
        Me.chkMultiPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkMultiPort.Location = New System.Drawing.Point(10, 62)
        Me.chkMultiPort.Name = "chkMultiPort"
        Me.chkMultiPort.Size = New System.Drawing.Size(78, 20)
        Me.chkMultiPort.TabIndex = 0
        Me.chkMultiPort.Text = "Multi Port"
        Me.chkMultiPort.Values.Text = "Multi Port"
        '
        'chkDisplayRemoto
        '
        Me.chkDisplayRemoto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkDisplayRemoto.Location = New System.Drawing.Point(10, 181)
        Me.chkDisplayRemoto.Name = "chkDisplayRemoto"
        Me.chkDisplayRemoto.Size = New System.Drawing.Size(109, 20)
        Me.chkDisplayRemoto.TabIndex = 19
        Me.chkDisplayRemoto.Text = "Remote Display"
        Me.chkDisplayRemoto.Values.Text = "Remote Display"
        '
        'chkEnaMotor1
        '
        Me.chkEnaMotor1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkEnaMotor1.Location = New System.Drawing.Point(119, 181)
        Me.chkEnaMotor1.Name = "chkEnaMotor1"
        Me.chkEnaMotor1.Size = New System.Drawing.Size(91, 20)
        Me.chkEnaMotor1.TabIndex = 18
        Me.chkEnaMotor1.Text = "Ena Motor 1"
        Me.chkEnaMotor1.Values.Text = "Ena Motor 1"
        '
        'chkBackAlr
        '
        Me.chkBackAlr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkBackAlr.Location = New System.Drawing.Point(119, 141)
        Me.chkBackAlr.Name = "chkBackAlr"
        Me.chkBackAlr.Size = New System.Drawing.Size(107, 20)
        Me.chkBackAlr.TabIndex = 17
        Me.chkBackAlr.Text = "Background Alr"
        Me.chkBackAlr.Values.Text = "Background Alr"
        '
        'chkWr06
        '
        Me.chkWr06.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkWr06.Location = New System.Drawing.Point(119, 121)
        Me.chkWr06.Name = "chkWr06"
        Me.chkWr06.Size = New System.Drawing.Size(71, 20)
        Me.chkWr06.TabIndex = 16
        Me.chkWr06.Text = "WR = 06"
        Me.chkWr06.Values.Text = "WR = 06"
        '
        'chkNumkey
        '
        Me.chkNumkey.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkNumkey.Location = New System.Drawing.Point(119, 101)
        Me.chkNumkey.Name = "chkNumkey"
        Me.chkNumkey.Size = New System.Drawing.Size(69, 20)
        Me.chkNumkey.TabIndex = 15
        Me.chkNumkey.Text = "Numkey"
        Me.chkNumkey.Values.Text = "Numkey"
        '
        'chkLedAlarm
        '
        Me.chkLedAlarm.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkLedAlarm.Location = New System.Drawing.Point(119, 81)
        Me.chkLedAlarm.Name = "chkLedAlarm"
        Me.chkLedAlarm.Size = New System.Drawing.Size(79, 20)
        Me.chkLedAlarm.TabIndex = 14
        Me.chkLedAlarm.Text = "Led Alarm"
        Me.chkLedAlarm.Values.Text = "Led Alarm"
        '
        'chkDAC
        '
        Me.chkDAC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkDAC.Location = New System.Drawing.Point(119, 61)
        Me.chkDAC.Name = "chkDAC"
        Me.chkDAC.Size = New System.Drawing.Size(48, 20)
        Me.chkDAC.TabIndex = 13
        Me.chkDAC.Text = "DAC"
        Me.chkDAC.Values.Text = "DAC"
        '
        'chkBeepAlarm
        '
        Me.chkBeepAlarm.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkBeepAlarm.Location = New System.Drawing.Point(10, 21)
        Me.chkBeepAlarm.Name = "chkBeepAlarm"
        Me.chkBeepAlarm.Size = New System.Drawing.Size(86, 20)
        Me.chkBeepAlarm.TabIndex = 12
        Me.chkBeepAlarm.Text = "Beep Alarm"
        Me.chkBeepAlarm.Values.Text = "Beep Alarm"
        '
        'chkBeeper
        '
        Me.chkBeeper.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkBeeper.Location = New System.Drawing.Point(10, 1)
        Me.chkBeeper.Name = "chkBeeper"
        Me.chkBeeper.Size = New System.Drawing.Size(62, 20)
        Me.chkBeeper.TabIndex = 11
        Me.chkBeeper.Text = "Beeper"
        Me.chkBeeper.Values.Text = "Beeper"
        '
        'chkEnaMotor0
        '
        Me.chkEnaMotor0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkEnaMotor0.Location = New System.Drawing.Point(119, 161)
        Me.chkEnaMotor0.Name = "chkEnaMotor0"
        Me.chkEnaMotor0.Size = New System.Drawing.Size(91, 20)
        Me.chkEnaMotor0.TabIndex = 10
        Me.chkEnaMotor0.Text = "Ena Motor 0"
        Me.chkEnaMotor0.Values.Text = "Ena Motor 0"
        '
        'chkPolarAD
        '
        Me.chkPolarAD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkPolarAD.Location = New System.Drawing.Point(10, 141)
        Me.chkPolarAD.Name = "chkPolarAD"
        Me.chkPolarAD.Size = New System.Drawing.Size(71, 20)
        Me.chkPolarAD.TabIndex = 9
        Me.chkPolarAD.Text = "Polar AD"
        Me.chkPolarAD.Values.Text = "Polar AD"
        '
        'chkStoricoAlr
        '
        Me.chkStoricoAlr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkStoricoAlr.Location = New System.Drawing.Point(10, 121)
        Me.chkStoricoAlr.Name = "chkStoricoAlr"
        Me.chkStoricoAlr.Size = New System.Drawing.Size(103, 20)
        Me.chkStoricoAlr.TabIndex = 8
        Me.chkStoricoAlr.Text = "Alarms History"
        Me.chkStoricoAlr.Values.Text = "Alarms History"
        '
        'chkShowVers
        '
        Me.chkShowVers.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkShowVers.Location = New System.Drawing.Point(119, 21)
        Me.chkShowVers.Name = "chkShowVers"
        Me.chkShowVers.Size = New System.Drawing.Size(83, 20)
        Me.chkShowVers.TabIndex = 7
        Me.chkShowVers.Text = "Show Vers."
        Me.chkShowVers.Values.Text = "Show Vers."
        '
        'chkEnaPWM
        '
        Me.chkEnaPWM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkEnaPWM.Location = New System.Drawing.Point(10, 161)
        Me.chkEnaPWM.Name = "chkEnaPWM"
        Me.chkEnaPWM.Size = New System.Drawing.Size(80, 20)
        Me.chkEnaPWM.TabIndex = 5
        Me.chkEnaPWM.Text = "ENA PWM"
        Me.chkEnaPWM.Values.Text = "ENA PWM"
        '
        'chkLocal
        '
        Me.chkLocal.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkLocal.Location = New System.Drawing.Point(10, 82)
        Me.chkLocal.Name = "chkLocal"
        Me.chkLocal.Size = New System.Drawing.Size(52, 20)
        Me.chkLocal.TabIndex = 4
        Me.chkLocal.Text = "Local"
        Me.chkLocal.Values.Text = "Local"
        '
        'chkPipeline
        '
        Me.chkPipeline.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkPipeline.Location = New System.Drawing.Point(10, 42)
        Me.chkPipeline.Name = "chkPipeline"
        Me.chkPipeline.Size = New System.Drawing.Size(67, 20)
        Me.chkPipeline.TabIndex = 3
        Me.chkPipeline.Text = "Pipeline"
        Me.chkPipeline.Values.Text = "Pipeline"
        '
        'chkClock
        '
        Me.chkClock.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkClock.Location = New System.Drawing.Point(119, 1)
        Me.chkClock.Name = "chkClock"
        Me.chkClock.Size = New System.Drawing.Size(53, 20)
        Me.chkClock.TabIndex = 1
        Me.chkClock.Text = "Clock"
    End Sub
End Class
