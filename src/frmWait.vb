Option Compare Text
Imports System.IO
Imports System.Windows.Forms
Imports System.Threading
Imports System.Runtime
Imports System.ApplicationException
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWait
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWait))
        Me.PanelWait = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblMessaggio = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAttendere = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSfondo = New System.Windows.Forms.PictureBox
        Me.TimerTesti = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWait.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelWait
        '
        Me.PanelWait.Controls.Add(Me.btnAnnulla)
        Me.PanelWait.Controls.Add(Me.lblInfo)
        Me.PanelWait.Controls.Add(Me.lblMessaggio)
        Me.PanelWait.Controls.Add(Me.lblAttendere)
        Me.PanelWait.Controls.Add(Me.picSfondo)
        Me.PanelWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWait.Location = New System.Drawing.Point(0, 0)
        Me.PanelWait.Name = "PanelWait"
        Me.PanelWait.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelWait.Size = New System.Drawing.Size(386, 163)
        Me.PanelWait.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(140, 89)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(234, 44)
        Me.btnAnnulla.TabIndex = 10
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = False
        Me.lblInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfo.Location = New System.Drawing.Point(12, 139)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(331, 21)
        Me.lblInfo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfo.TabIndex = 9
        Me.lblInfo.Values.Text = ""
        '
        'lblMessaggio
        '
        Me.lblMessaggio.AutoSize = False
        Me.lblMessaggio.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMessaggio.Location = New System.Drawing.Point(140, 13)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(234, 21)
        Me.lblMessaggio.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMessaggio.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMessaggio.TabIndex = 8
        Me.lblMessaggio.Values.Text = ""
        '
        'lblAttendere
        '
        Me.lblAttendere.AutoSize = False
        Me.lblAttendere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAttendere.Location = New System.Drawing.Point(140, 40)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.Size = New System.Drawing.Size(234, 45)
        Me.lblAttendere.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAttendere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAttendere.TabIndex = 7
        Me.lblAttendere.Values.Text = "Attendere Prego..."
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(12, 12)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 122)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 6
        Me.picSfondo.TabStop = False
        '
        'TimerTesti
        '
        Me.TimerTesti.Enabled = True
        '
        'frmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 163)
        Me.Controls.Add(Me.PanelWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wait"
        CType(Me.PanelWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWait.ResumeLayout(False)
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWait As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblAttendere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMessaggio As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TimerTesti As System.Windows.Forms.Timer

    Sub New()

        ' Viene chiamata da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

#Region "Variabili dichiarate"

    Dim Messaggio As String
    Dim Titolo As String
    Dim LabelMsg As String
    Dim LabelInfo As String
    Dim TastiMask() As Long
    Dim nLingue As Integer
    Dim nPagine As Integer
    Dim nAllarmi As Integer
    Dim nCelleTerminale As Integer
    Dim nVarsPage As Integer
    Dim idCellaVar As Integer
    Dim DeltaDec As Integer
    Dim Lang_List As Integer
    Dim Page_List As Integer
    Dim All_List As Integer
    Dim ptrVariabile As Integer
    Dim DecDig As Integer
    Dim Decimali As Integer
    Dim Digit As Integer
    Dim Save_Var As Integer
    Dim SaveFunz As Integer
    Dim SaveObj As Integer
    Dim VarAddress As Integer
    Dim idTasto As Integer
    Dim nObject As Integer
    Dim idCella As Integer
    Dim TotCelleVar As Integer
    Dim NByte As Integer
    Dim FormWide As Integer
    Dim myForm As Integer
    Dim myWide As Integer
    Dim ConSegno As Integer
    Dim PlcAddr As Integer
    Dim Attrib As Integer
    Dim AddPointer As Integer
    Dim oldAddPointer As Integer
    Dim TmpMappa As Integer
    Dim DimArea As Integer
    Dim VarDim As Integer
    Dim IndVarInt As Integer
    Dim Pointer As Integer
    Dim TmpMin As Integer
    Dim TmpMax As Integer
    Dim MappaKeysP As Integer
    Dim MappaFKeysP As Integer
    Dim Diff As Integer
    Dim MappaKeysR As Integer
    Dim MappaFKeysR As Integer
    Dim idTmp As Integer
    Dim Temp_Led As Integer
    Dim nPulsanti As Integer
    Dim nPulsanti1 As Integer
    Dim iMacro As Integer
    Dim nTesti As Integer
    Dim tmpByteChar As Integer
    Dim nFunz As Integer
    Dim TmpConta As Integer
    Dim nPulsTouch As Integer
    Dim nFTouch As Integer
    Dim TextPointer1 As Integer
    Dim TextPointer2 As Integer
    Dim FileLine As String = String.Empty
    Dim Reader As StreamReader = Nothing
    Dim Addr1 As Double
    Dim DimX1 As Integer
    Dim DimY1 As Integer
    Dim Tmp As String
    Dim Tmp1 As String
    Dim nStep As Integer

    Public Const MAX_NUM_LED As Integer = 28

    ' Constants for attribute
    Public Const KEY_WINKEY As Integer = &H0
    Public Const KEY_ROUNDKEY As Integer = &H1
    Public Const KEY_RECTA As Integer = &H2
    Public Const KEY_ROUNDRECTA As Integer = &H3

    ''' <summary>
    ''' Type codes are multiples of &amp;H8, so their low three bits are zero. VARS_HISTO and
    ''' VARS_ISTO share &amp;H80. VARS_INT (&amp;H10 = 16) also serves as the radix for hex parsing
    ''' in AttesaRicezione.
    ''' </summary>
    Public Const VARS_WORD As Integer = &H0
    Public Const VARS_WORD_0 As Integer = &H8
    Public Const VARS_INT As Integer = &H10
    Public Const VARS_INT_0 As Integer = &H18
    Public Const VARS_HEXA As Integer = &H20
    Public Const VARS_BIN As Integer = &H28
    Public Const VARS_LED As Integer = &H30

    Public Const VARS_TIMER As Integer = &H38
    Public Const VARS_DATE As Integer = &H40
    Public Const VARS_TIME As Integer = &H48
    Public Const VARS_CHAR As Integer = &H50
    Public Const VARS_ASCII As Integer = &H58
    Public Const VARS_STR As Integer = &H60
    Public Const VARS_BIT_STR As Integer = &H68

    Public Const VARS_OBJ As Integer = &H70
    Public Const VARS_BIT_OBJ As Integer = &H78

    Public Const VARS_HISTO As Integer = &H80
    Public Const VARS_ISTO As Integer = &H80
    Public Const VARS_VISTO As Integer = &H88
    Public Const VARS_GRAPH As Integer = &H90

    Public Const VARS_DOW As Integer = &H98
    Public Const VARS_LIFE_T As Integer = &HA0
    Public Const VARS_GRAPH_XY As Integer = &HA8
    Public Const VARS_GRAPH_GAUSS As Integer = &HB0

    Public Const VARS_FLOAT As Integer = &HB8
    Public Const VARS_FILLER As Integer = &HC0
    Public Const VARS_BCD As Integer = &HC8

    Public Const VARS_M_TIME As Integer = &HD0

    Public Const VARS_TACHI As Integer = &HD8
    Public Const VARS_SLIDE As Integer = &HE0
    Public Const VARS_DEGREE As Integer = &HE8

    Public Const VARS_TACHI_2 As Integer = &HF0

#End Region

    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set icon inside the assembly.
        Me.Icon = SceltaIconaForm()
        ' The cancel button stays hidden unless RiceviProgramma runs.
        btnAnnulla.Visible = False

        FlgClose = False
        FlgAnnulla = False
        ' Falls back to fixed English text when no language table is loaded.
        lblAttendere.Text = If(ResourcesLang Is Nothing, "Wait please...", ResourcesLang(314))
        If FlgRicevi Then RiceviProgramma()

    End Sub

#Region "Procedure Locali Form"

    Public Sub RiceviProgramma()

        Me.Visible = True
        btnAnnulla.Visible = True
        btnAnnulla.Enabled = True
        TimerTesti.Enabled = True
        Messaggio = String.Empty
        Titolo = String.Empty
        ' Aspetta digrafo
        FlgOK = False
        FlgClose = False
        FlgAnnulla = False
        ' The thread is kept in ThreadTx; the serial loop runs off the UI thread and polls
        ' FlgAnnulla to stop.
        ThreadTx = New Thread(AddressOf AttesaRicezione)
        ThreadTx.Start()

    End Sub

    Public Sub AttesaRicezione()
        Dim Temp As String
        Dim TimeOver As Boolean = False
        Dim OldString As String = String.Empty
        Dim LastString As String = String.Empty
        ' Ticks count 100 ns units, so the test at the loop end compares against 3000 * 10000 =
        ' 30,000,000 ticks, which is 3 s.
        Dim TimeOut As Long = 3000 ' millisecondi di timeout in attesa di ricezione
        Dim OldTime As Long = Now.Ticks
        Try
            ' elabora solo stringa con checksum corretto 
            ' inizia download 
            LabelMsg = ResourcesLang(44) + " ... "
            LabelInfo = String.Empty
            DebugWriter = Nothing
            ' StreamWriter on a path overwrites any rx.s20 left by an earlier receive.
            DebugWriter = New StreamWriter(WorkDirectory & "\rx.s20")
            FlgTx = 4
            FlgRemote = False
            ' Set the communication port VT100 settings.
            SettingPort(19200)

            ' Open the current comm port if it's not already.
            If Not ComRS232.IsOpen Then ComRS232.Open()

            Do
                ' inizio ricerca d'ingresso
                If ComRS232.BytesToRead > 0 Then OldString &= Trim(ComRS232.ReadExisting)
                OldString = OldString.Replace(Chr(0), String.Empty)
                If OldString.StartsWith(Chr(2)) And OldString.EndsWith(Chr(3)) Then
                    OldString = OldString.Substring(1, OldString.Length - 2)
                    ' After STX and ETX are stripped, characters 4 to 9 are parsed as hex, e.g.
                    ' "0000FF" gives 255. A stripped line under ten characters makes Substring
                    ' throw, which ends the receive through the general handler.
                    Temp = OldString.Substring(4, 6)
                    LabelMsg = ResourcesLang(272) & " : " & Convert.ToInt32(Temp, VARS_INT).ToString
                    LabelInfo = OldString
                    DebugWriter.WriteLine(OldString)
                    LastString = OldString
                    ComRS232.Write("") ' translate entry char to ...
                End If

                ' Cancellation is checked on every pass, and the ApplicationException carries it
                ' to the first Catch.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                ' Before any frame, both strings are empty, so the clock restarts every pass and
                ' the wait is unbounded. After a frame is stored, this resets once and clears the
                ' buffer. From then on the buffer differs from LastString, and the clock keeps
                ' running.
                If LastString = OldString Then
                    OldTime = Now.Ticks
                    OldString = String.Empty
                End If
                ' controlla la terminazione per S90300 e S705...
                If (Now.Ticks - OldTime > TimeOut * 10000 And LastString <> OldString) Then
                    ' Appends a Motorola S9 termination record: count 03, address 0000, checksum
                    ' FC, which is the ones' complement of 03 + 00 + 00.
                    DebugWriter.WriteLine("S9030000FC")
                    OldString = String.Empty
                    TimeOver = True
                End If
                If TimeOver Then Exit Do
            Loop Until TimeOver

            DebugWriter.Close()
            ' FlgOK is set only after a timeout exit and a closed file; a cancel raised just after
            ' still clears it in the Catch.
            FlgOK = True
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
        Catch ex As ApplicationException
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            FlgOK = False
            FlgClose = True
        Catch ex As Exception
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        Finally
            ' Runs on every path, so the port and file are released whether the receive succeeds,
            ' is cancelled or fails.
            ChiudiCom()
            If Not DebugWriter Is Nothing Then DebugWriter.Close()
            DebugWriter = Nothing
        End Try

        ' Decoding happens on the worker thread and only after a clean receive; FlgOK is cleared
        ' first, so a later check does not see a stale success.
        If FlgOK Then
            FlgOK = False
            DecompilaS20()
        End If
    End Sub

#End Region

End Class
