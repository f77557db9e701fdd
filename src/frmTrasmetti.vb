Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTrasmetti
  Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " VARIABILI DI CLASSE "
#Region " Costanti "
 
  ''' <summary>
  ''' SMALL_DELAY and the other Const values are fixed at compile time; unlike the Dim fields below,
  ''' they cannot be changed while the form runs.
  ''' </summary>
  Const SMALL_DELAY As Integer = 4    'Piccolo ritardo

  'Memorie su FLASH(16MBit ST Cortex) 1.0.0
  'Memorie su RAM 2.0.0

#End Region
#Region " Indicatori messaggi STM32 "

  Dim Cnt_Retry As Integer          'Contatore per i Retry

  Dim TimeOutTx As Integer          'Variabile di timeout per Ricettore lento

  Dim Messaggio As String           'Testo del messaggio

  Dim Titolo As String              'Titolo della MessageBox

#End Region
#Region " Variabili di STM "

  Dim pMinAddr As Integer         'Indirizzo di inizio applicazione
  Dim pMaxAddr As Integer         'Indirizzo di fine applicazione

  Dim DimAddr As Integer          'Dimensione array di Indirizzi

  Dim AddrTmp As Integer          'Variabile temporanea indirizzo
  Dim DimPack As Integer          'Variabile per dimensione del pacchetto di Byte
  Dim S8_Count As Integer

#End Region
#Region " Variabili di Gestione "

  ''' <summary>
  ''' Both flags start as False, because VB sets Boolean fields to False until code assigns them.
  ''' </summary>
  Dim FlgPageCan As Boolean           'Flag che indica se effettuare o meno PageCancel

  Dim FlgAppliCan As Boolean

  Dim FileLine As String

  Dim sTmp As String

  'Nomi dei file da trasmettere
  Dim NomeFileBoot As String
  ''' <summary>
  ''' The file name fields start as Nothing, not as empty strings. BootArray and ElencoByte below
  ''' are declared without New, so they are also Nothing until some code creates them.
  ''' </summary>
  Dim NomeFileSys As String
  Dim NomeFileApply As String
  Dim NomeFilePages As String
  Dim NomeFilePagesHTML As String

  'Tabella dei Byte ascii trasmessi
  Dim BootArray As List(Of String)

  'Elenco dei Byte trasmessi
  Dim ElencoByte As List(Of Byte)

#End Region
#Region " Variabili di Trasmissione "

  ''' <summary>
  ''' Integer is far larger than any size set here: the three areas together come to 11008 + 32768 +
  ''' 32768 = 76544 bytes.
  ''' </summary>
  Dim ValByteTotali As Integer    'Numero totale dei Byte da inviare

  Dim ValByteTX As Integer        'Numero di Bytes trasmessi sinora

  Dim LabelStato As String

  'Parametri di trasmissione
  Dim SelectTx As String

  Dim Hex_Base As Integer

  Dim Delay_STM As String         'Numero da inviare per il Delay

  Dim ErrorSTM As Integer         'Codice errore da STM

#End Region
#End Region

#Region " PROPERTIES "
#Region " Costanti "

  ' Stabilita in EEPROM..
  Const MAX_NUM_RETRY As Integer = 3   'Massimo numero di tentativi ammessi

  ''' <summary>
  ''' &amp;H2B00 is 11008 bytes, about a third of the 32768-byte application and pages areas.
  ''' </summary>
  Const BOOT_LEN As Integer = &H2B00

  ''' <summary>
  ''' &amp;H8000 is 32768 bytes, the same as PAGES_LEN.
  ''' </summary>
  Const APPLI_LEN As Integer = &H8000
  ''' <summary>
  ''' The application area runs from &amp;H10000 to &amp;H18000 (&amp;H10000 + &amp;H8000), which is
  ''' exactly PAGES_START, so the two areas touch with no gap. Changing either length or start
  ''' shifts or overlaps the other.
  ''' </summary>
  Const APPLI_START As Integer = &H10000

  Const PAGES_LEN As Integer = &H8000
  ''' <summary>
  ''' The pages area ends at &amp;H20000 (&amp;H18000 + &amp;H8000).
  ''' </summary>
  Const PAGES_START As Integer = &H18000

#End Region
#Region " Indicatori Generali "

#End Region
#Region " Variabili Riepilogo "

  ''' <summary>
  ''' The captions and value boxes form a grid of three rows at y = 9, 61 and 113. Caption labels
  ''' sit at x = 12 and 428, and value boxes at x = 217 and 597. lblStato is the caption beside
  ''' lblPercentuale.
  ''' </summary>
  Private WithEvents lblStato As System.Windows.Forms.Label

  Private WithEvents lblFile As System.Windows.Forms.Label

  Private WithEvents lblByteTx As System.Windows.Forms.Label

  Private WithEvents lblTerminale As System.Windows.Forms.Label

  Private WithEvents lblByteTotali As System.Windows.Forms.Label

  Private WithEvents lblNomeTerm As System.Windows.Forms.Label

  ''' <summary>
  ''' This box is 493 wide, so it fills the whole first row from x = 217 to 710 instead of using the
  ''' right-hand column.
  ''' </summary>
  Private WithEvents lblNomeFile As System.Windows.Forms.Label

  Private WithEvents lblValByteTx As System.Windows.Forms.Label

  Private WithEvents lblValByteTotali As System.Windows.Forms.Label

  ''' <summary>
  ''' pBar keeps the default Maximum of 100, so any Value written to it must stay in 0 to 100, like
  ''' a percentage. Writing a raw byte count such as 32768 throws.
  ''' </summary>
  Private WithEvents lblPercentuale As System.Windows.Forms.Label

#End Region

#End Region

#Region " COMPONENTI "
#Region " Pannelli "

  ''' <summary>
  ''' The panel fills the form and holds every visible control, including the status strip, the
  ''' progress bar and the cancel button.
  ''' </summary>
  Friend WithEvents PanelTrasmetti As ComponentFactory.Krypton.Toolkit.KryptonPanel

  ''' <summary>
  ''' AutoSize is off, so the height stays fixed at 43, enough for the 38-pixel-high items. The item
  ''' widths add up to 420 + 10 + 40 + 10 + 200 = 680, which fits inside the 722-wide strip.
  ''' </summary>
  Private WithEvents StatusStrip As System.Windows.Forms.StatusStrip
  Friend WithEvents tssLabelStato As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ToolStripStatusLabel13 As System.Windows.Forms.ToolStripStatusLabel
  ''' <summary>
  ''' No image or text is set at design time, so this slot is blank until code fills it.
  ''' </summary>
  Friend WithEvents tssLabelFlag As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
  ''' <summary>
  ''' The design-time text gives the port, baud rate, parity, data bits and stop bits, in that
  ''' order.
  ''' </summary>
  Friend WithEvents tssLabelCOM As System.Windows.Forms.ToolStripStatusLabel

#End Region
#Region " Label "

  ''' <summary>
  ''' The timer starts as soon as the form is built, ticking every 100 ms (the Windows Forms
  ''' default), because no interval is set.
  ''' </summary>
  Friend WithEvents TimerTesti As System.Windows.Forms.Timer

#End Region
#Region " Form Controls "

#End Region
#Region " Bottoni "

  ''' <summary>
  ''' Step is 0, so PerformStep never moves the bar; progress must be shown by setting Value
  ''' directly.
  ''' </summary>
  Private WithEvents pBar As System.Windows.Forms.ProgressBar

  ''' <summary>
  ''' This is also the form's AcceptButton, so Enter triggers cancel. ControlBox is off, so there is
  ''' no close box in the title bar.
  ''' </summary>
  Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton

#End Region
#Region " ImageLists "

  ''' <summary>
  ''' Image indexes 0 to 3 are keyed ITA, ENG, POL, TED. Any code choosing the flag by index depends
  ''' on this order.
  ''' </summary>
  Friend WithEvents ImageListFlags As System.Windows.Forms.ImageList

#End Region
#End Region

#Region " METODI "
#Region " Costruttore "
    ''' <summary>
    ''' Any code added here must come after InitializeComponent, because every control field is
    ''' Nothing until that call.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub
    
#End Region
#End Region

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only TimerTesti and ImageListFlags were created with Me.components, so this releases
        ' those two. The controls are released by the base form.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container also stops TimerTesti, so no Tick events arrive after the
            ' form is disposed.
            components.Dispose()
        End If
        ' This must run even when disposing is False, so the base form still frees its window
        ' handle.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrasmetti))
        Me.PanelTrasmetti = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblNomeTerm = New System.Windows.Forms.Label()
        Me.lblNomeFile = New System.Windows.Forms.Label()
        Me.lblValByteTx = New System.Windows.Forms.Label()
        Me.lblValByteTotali = New System.Windows.Forms.Label()
        Me.lblPercentuale = New System.Windows.Forms.Label()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblByteTx = New System.Windows.Forms.Label()
        Me.lblTerminale = New System.Windows.Forms.Label()
        Me.lblByteTotali = New System.Windows.Forms.Label()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssLabelStato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelFlag = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelCOM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TimerTesti = New System.Windows.Forms.Timer(Me.components)
        Me.ImageListFlags = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PanelTrasmetti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTrasmetti.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTrasmetti
        '
        Me.PanelTrasmetti.Controls.Add(Me.lblNomeTerm)
        Me.PanelTrasmetti.Controls.Add(Me.lblNomeFile)
        Me.PanelTrasmetti.Controls.Add(Me.lblValByteTx)
        Me.PanelTrasmetti.Controls.Add(Me.lblValByteTotali)
        Me.PanelTrasmetti.Controls.Add(Me.lblPercentuale)
        Me.PanelTrasmetti.Controls.Add(Me.lblStato)
        Me.PanelTrasmetti.Controls.Add(Me.lblFile)
        Me.PanelTrasmetti.Controls.Add(Me.lblByteTx)
        Me.PanelTrasmetti.Controls.Add(Me.lblTerminale)
        Me.PanelTrasmetti.Controls.Add(Me.lblByteTotali)
        Me.PanelTrasmetti.Controls.Add(Me.StatusStrip)
        Me.PanelTrasmetti.Controls.Add(Me.pBar)
        Me.PanelTrasmetti.Controls.Add(Me.btnAnnulla)
        Me.PanelTrasmetti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTrasmetti.Location = New System.Drawing.Point(0, 0)
        Me.PanelTrasmetti.Name = "PanelTrasmetti"
        Me.PanelTrasmetti.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelTrasmetti.Size = New System.Drawing.Size(722, 257)
        Me.PanelTrasmetti.TabIndex = 0
        '
        'lblNomeTerm
        '
        Me.lblNomeTerm.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNomeTerm.BackColor = System.Drawing.SystemColors.Window
        Me.lblNomeTerm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeTerm.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeTerm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNomeTerm.Location = New System.Drawing.Point(217, 113)
        Me.lblNomeTerm.Name = "lblNomeTerm"
        Me.lblNomeTerm.Size = New System.Drawing.Size(113, 45)
        Me.lblNomeTerm.TabIndex = 7
        Me.lblNomeTerm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomeFile
        '
        Me.lblNomeFile.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNomeFile.BackColor = System.Drawing.SystemColors.Window
        Me.lblNomeFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeFile.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNomeFile.Location = New System.Drawing.Point(217, 9)
        Me.lblNomeFile.Name = "lblNomeFile"
        Me.lblNomeFile.Size = New System.Drawing.Size(493, 45)
        Me.lblNomeFile.TabIndex = 1
        Me.lblNomeFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblValByteTx
        '
        Me.lblValByteTx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblValByteTx.BackColor = System.Drawing.SystemColors.Window
        Me.lblValByteTx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValByteTx.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValByteTx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblValByteTx.Location = New System.Drawing.Point(597, 61)
        Me.lblValByteTx.Name = "lblValByteTx"
        Me.lblValByteTx.Size = New System.Drawing.Size(113, 45)
        Me.lblValByteTx.TabIndex = 5
        Me.lblValByteTx.Text = "0"
        Me.lblValByteTx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblValByteTotali
        '
        Me.lblValByteTotali.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblValByteTotali.BackColor = System.Drawing.SystemColors.Window
        Me.lblValByteTotali.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValByteTotali.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValByteTotali.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblValByteTotali.Location = New System.Drawing.Point(217, 61)
        Me.lblValByteTotali.Name = "lblValByteTotali"
        Me.lblValByteTotali.Size = New System.Drawing.Size(113, 45)
        Me.lblValByteTotali.TabIndex = 3
        Me.lblValByteTotali.Text = "0"
        Me.lblValByteTotali.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPercentuale
        '
        Me.lblPercentuale.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPercentuale.BackColor = System.Drawing.SystemColors.Window
        Me.lblPercentuale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercentuale.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentuale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPercentuale.Location = New System.Drawing.Point(597, 113)
        Me.lblPercentuale.Name = "lblPercentuale"
        Me.lblPercentuale.Size = New System.Drawing.Size(113, 45)
        Me.lblPercentuale.TabIndex = 9
        Me.lblPercentuale.Text = "0 %"
        Me.lblPercentuale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStato
        '
        Me.lblStato.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblStato.BackColor = System.Drawing.Color.Gainsboro
        Me.lblStato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStato.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStato.ForeColor = System.Drawing.Color.Black
        Me.lblStato.Image = CType(resources.GetObject("lblStato.Image"), System.Drawing.Image)
        Me.lblStato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStato.Location = New System.Drawing.Point(428, 113)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(163, 45)
        Me.lblStato.TabIndex = 8
        Me.lblStato.Text = "Stato"
        Me.lblStato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFile
        '
        Me.lblFile.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFile.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFile.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.Color.Black
        Me.lblFile.Image = CType(resources.GetObject("lblFile.Image"), System.Drawing.Image)
        Me.lblFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFile.Location = New System.Drawing.Point(12, 9)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(199, 45)
        Me.lblFile.TabIndex = 0
        Me.lblFile.Text = "File da Trasmettere"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblByteTx
        '
        Me.lblByteTx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblByteTx.BackColor = System.Drawing.Color.Gainsboro
        Me.lblByteTx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblByteTx.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblByteTx.ForeColor = System.Drawing.Color.Black
        Me.lblByteTx.Image = CType(resources.GetObject("lblByteTx.Image"), System.Drawing.Image)
        Me.lblByteTx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblByteTx.Location = New System.Drawing.Point(428, 61)
        Me.lblByteTx.Name = "lblByteTx"
        Me.lblByteTx.Size = New System.Drawing.Size(163, 45)
        Me.lblByteTx.TabIndex = 4
        Me.lblByteTx.Text = "Bytes Trasmessi"
        Me.lblByteTx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTerminale
        '
        Me.lblTerminale.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTerminale.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTerminale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTerminale.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTerminale.ForeColor = System.Drawing.Color.Black
        Me.lblTerminale.Image = CType(resources.GetObject("lblTerminale.Image"), System.Drawing.Image)
        Me.lblTerminale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTerminale.Location = New System.Drawing.Point(12, 113)
        Me.lblTerminale.Name = "lblTerminale"
        Me.lblTerminale.Size = New System.Drawing.Size(199, 45)
        Me.lblTerminale.TabIndex = 6
        Me.lblTerminale.Text = "Terminale Selezionato"
        Me.lblTerminale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblByteTotali
        '
        Me.lblByteTotali.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblByteTotali.BackColor = System.Drawing.Color.Gainsboro
        Me.lblByteTotali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblByteTotali.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblByteTotali.ForeColor = System.Drawing.Color.Black
        Me.lblByteTotali.Image = CType(resources.GetObject("lblByteTotali.Image"), System.Drawing.Image)
        Me.lblByteTotali.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblByteTotali.Location = New System.Drawing.Point(12, 61)
        Me.lblByteTotali.Name = "lblByteTotali"
        Me.lblByteTotali.Size = New System.Drawing.Size(199, 45)
        Me.lblByteTotali.TabIndex = 2
        Me.lblByteTotali.Text = "Bytes da Trasmettere"
        Me.lblByteTotali.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelStato, Me.ToolStripStatusLabel13, Me.tssLabelFlag, Me.ToolStripStatusLabel15, Me.tssLabelCOM})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 214)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip.Size = New System.Drawing.Size(722, 43)
        Me.StatusStrip.Stretch = False
        Me.StatusStrip.TabIndex = 12
        '
        'tssLabelStato
        '
        Me.tssLabelStato.AutoSize = False
        Me.tssLabelStato.Image = CType(resources.GetObject("tssLabelStato.Image"), System.Drawing.Image)
        Me.tssLabelStato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLabelStato.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssLabelStato.Name = "tssLabelStato"
        Me.tssLabelStato.Size = New System.Drawing.Size(420, 38)
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(10, 38)
        Me.ToolStripStatusLabel13.Text = "|"
        '
        'tssLabelFlag
        '
        Me.tssLabelFlag.AutoSize = False
        Me.tssLabelFlag.Name = "tssLabelFlag"
        Me.tssLabelFlag.Size = New System.Drawing.Size(40, 38)
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(10, 38)
        Me.ToolStripStatusLabel15.Text = "|"
        '
        'tssLabelCOM
        '
        Me.tssLabelCOM.AutoSize = False
        Me.tssLabelCOM.Image = Global.LogicPaint.My.Resources.Resources.PortaCOM
        Me.tssLabelCOM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLabelCOM.Name = "tssLabelCOM"
        Me.tssLabelCOM.Size = New System.Drawing.Size(200, 38)
        Me.tssLabelCOM.Text = "COM1 : 19200 , None , 8 , One"
        '
        'pBar
        '
        Me.pBar.BackColor = System.Drawing.Color.LemonChiffon
        Me.pBar.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.pBar.Location = New System.Drawing.Point(12, 165)
        Me.pBar.MarqueeAnimationSpeed = 1
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(579, 39)
        Me.pBar.Step = 0
        Me.pBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pBar.TabIndex = 10
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(597, 165)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(113, 39)
        Me.btnAnnulla.TabIndex = 11
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'TimerTesti
        '
        Me.TimerTesti.Enabled = True
        '
        'ImageListFlags
        '
        Me.ImageListFlags.ImageStream = CType(resources.GetObject("ImageListFlags.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListFlags.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListFlags.Images.SetKeyName(0, "ITA.png")
        Me.ImageListFlags.Images.SetKeyName(1, "ENG.png")
        Me.ImageListFlags.Images.SetKeyName(2, "POL.png")
        Me.ImageListFlags.Images.SetKeyName(3, "TED.png")
        '
        'frmTrasmetti
        '
        Me.AcceptButton = Me.btnAnnulla
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 257)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelTrasmetti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrasmetti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trasmetti"
        Me.TextExtra = ""
        CType(Me.PanelTrasmetti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTrasmetti.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
