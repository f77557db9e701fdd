' Shows a borderless "please wait" window while a background thread builds the project output and,
' for PLC terminals, runs an external compiler and waits for its result file. Load resets the
' shared flags, optionally saves the instruction list to disk, then starts CompilaProgetto on
' ThreadTx. The worker never touches controls: it writes LabelMsg, LabelInfo, MsgCompila,
' TitCompila, FlgOK and FlgCloseComp, and TimerTesti copies these to the labels, closes the form
' once FlgCloseComp is set and shows the outcome. Cancel only raises FlgAnnulla, which the worker
' checks solely inside its wait loop for the .err file. Option Compare Text makes every string "="
' in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompila))
        Me.PanelCompila = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblMessaggio = New System.Windows.Forms.Label()
        Me.lblAttendere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TimerTesti = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelCompila, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCompila.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCompila
        '
        Me.PanelCompila.Controls.Add(Me.lblMessaggio)
        Me.PanelCompila.Controls.Add(Me.lblAttendere)
        Me.PanelCompila.Controls.Add(Me.lblInfo)
        Me.PanelCompila.Controls.Add(Me.picSfondo)
        Me.PanelCompila.Controls.Add(Me.btnAnnulla)
        Me.PanelCompila.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCompila.Location = New System.Drawing.Point(0, 0)
        Me.PanelCompila.Name = "PanelCompila"
        Me.PanelCompila.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelCompila.Size = New System.Drawing.Size(395, 171)
        Me.PanelCompila.TabIndex = 0
        '
        'lblMessaggio
        '
        Me.lblMessaggio.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblMessaggio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessaggio.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio.Image = CType(resources.GetObject("lblMessaggio.Image"), System.Drawing.Image)
        Me.lblMessaggio.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio.Location = New System.Drawing.Point(144, 48)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(234, 37)
        Me.lblMessaggio.TabIndex = 1
        Me.lblMessaggio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAttendere
        '
        Me.lblAttendere.AutoSize = False
        Me.lblAttendere.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblAttendere.Location = New System.Drawing.Point(144, 11)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.Size = New System.Drawing.Size(234, 34)
        Me.lblAttendere.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAttendere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAttendere.TabIndex = 0
        Me.lblAttendere.Values.Text = "Attendere Prego..."
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = False
        Me.lblInfo.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblInfo.Location = New System.Drawing.Point(12, 138)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(366, 21)
        Me.lblInfo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Values.Text = ""
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(12, 11)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 122)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 7
        Me.picSfondo.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(144, 88)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(234, 44)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'TimerTesti
        '
        Me.TimerTesti.Enabled = True
        '
        'frmCompila
        '
        Me.AcceptButton = Me.btnAnnulla
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 171)
        Me.Controls.Add(Me.PanelCompila)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCompila"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compila"
        CType(Me.PanelCompila, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCompila.ResumeLayout(False)
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelCompila As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Enabled at design time with the default 100 ms interval; it is the only path by which the
    ''' worker thread's text and close request reach the UI.
    ''' </summary>
    Friend WithEvents TimerTesti As System.Windows.Forms.Timer
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAttendere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblMessaggio As System.Windows.Forms.Label

#Region "Variabili"
    '*****************************************************************************
    '  VARIABILI PAGES.S20
    '*****************************************************************************
    Private Const NUM_PAR_VAR As Integer = 13                     ' NUMERO PARAMETRI + VARIABILI
    Private Const VARS_STR As Integer = 96                        ' Lunghezza Stringa
    Private Const VARS_BIT_STR As Integer = 104                   ' Lunghezza Bit String -->  VARS_STR + 8
    Private Const VARS_TACHI As Integer = 216                     ' Lunghezza Tachi
    ''' <summary>
    ''' Upper bound of the wait loop, which advances 10 per pass and sleeps 100 ms per pass: 6000
    ''' gives 601 passes, about 60 s, and the on-screen counter cntTime/100 then ends at "60.0
    ''' sec.".
    ''' </summary>
    Private Const TIMEOUT_WAITCOMPILA As Integer = 6000           ' Timeout di attesa file .err da compilatore       
    Private Const MB_16 As Long = 16777216L                       ' 16 MegaBytes
    ''' <summary>
    ''' Both 16 MB counters are zeroed at the start of every compilation run.
    ''' </summary>
    Private IdObjMap_16MB As Long
    Private Diff_IdObjMap_16MB As Long
    Private IdObjPag As Integer
    '
    Private LabelMsg As String                                    ' Messaggio visualizzato
    Private LabelInfo As String                                   ' Informazioni visualizzate
    ''' <summary>
    ''' Set by CompilaProgetto from the display type: zero for "NONE", otherwise the count of the
    ''' text or graphic collection.
    ''' </summary>
    Private NumPag As Integer                                     ' Numero di pagine 
    Private NumAlr As Integer                                     ' Numero di Allarmi 
    Private NumKey As Integer                                     ' Numero di tasti funzione 
    Private nVars As Integer
    Private OptPrj As Integer = 0
    Private nRighe() As String
    Private TmpByte As Integer
    Private CompRiga As String = String.Empty
    Private LenByte As String = String.Empty
    Private CntUserFonts As Integer                               ' Numero di Fonts utente al compilatore
    ' 
    Private S As String = If(Variabili_Costanti.Terminale.LadderInterpretato, "S1", "S2")
    ''' <summary>
    ''' For PLC terminals this is SysDlcDirectory plus the folder part of PathSys, otherwise
    ''' WorkDirectory; all .err and .s20 paths below are built from it.
    ''' </summary>
    Private NomeFile As String                                    ' Directory dei file di compilazione
    '
    ' STRUTTURE S20
    Private GeneraliS20 As StrutturaGeneraliS20
    Private ArrayListS20 As StrutturaArrayListS20
    Private ArrayStrS20 As List(Of StrutturaVarStringS20)
    Private ArrayBitStrS20 As List(Of StrutturaVarStringS20)
    Private PaginaS20 As List(Of StrutturaPaginaS20)
    Private AllarmeS20 As List(Of StrutturaAllarmeS20)
    Private TmpVarS20 As List(Of StrutturaVariabileCompila)
    Private VarS20 As List(Of StrutturaVarS20)
    '####################################################################################################################  

#End Region

#Region "Gestione Form"
    '*******************************************************************
    '  LOAD
    '*******************************************************************
    Private Sub frmCompila_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Imposta Icona Form 
        Me.Icon = SceltaIconaForm()
        ' The flags are shared with other code, and a FlgCloseComp left True by an earlier run
        ' would make the first timer tick close the form at once.
        FlgOK = False                                           ' Reset Flag OK
        FlgCloseComp = False                                    ' Reset Flag chiusura
        FlgAnnulla = False                                      ' Reset Flag Annulla
        LabelMsg = String.Empty
        LabelInfo = String.Empty
        '
        lblMessaggio.Text = String.Empty                        ' Reset Messaggio
        lblInfo.Text = String.Empty                             ' Reset Info
        ' Falls back to English only here; the next line reads ResourcesLang without that check.
        lblAttendere.Text = If(ResourcesLang Is Nothing, "Wait please...", ResourcesLang(314))                              ' Attendere Prego
        btnAnnulla.Text = ResourcesLang(10)                     ' Annulla
        btnAnnulla.Enabled = True                               ' Abilita tasto
        TimerTesti.Enabled = True                               ' Visualizza schermata attesa
        '
        If Terminale.Plc And Not (Terminale.Programmazione) Then
            ' Crea e salva automaticamente la lista istruzioni in Work Directory
            ' nel file 'TmpIstructionList.txt' 
            Dim TmpListaIstruzioni As String = WorkDirectory & "\" & "Resources" & "\" & "TmpIstructionList.txt"
            ' Se il file non esiste lo crea
            If Not (File.Exists(TmpListaIstruzioni)) Then
                ' File.Create returns an open stream; closing it at once releases the handle so
                ' SaveFile below can write the file.
                Dim fs As FileStream = File.Create(TmpListaIstruzioni)
                fs.Close()
            End If
            ' Overwrites the file with the current instruction list as plain text on every load in
            ' PLC, non-programming mode.
            MDIMain.rtbListaIstruzioni.SaveFile(TmpListaIstruzioni, RichTextBoxStreamType.PlainText)
        End If
        '
        ThreadTx = New Thread(AddressOf CompilaProgetto)  ' Costruisce il Thread addetto alla compilazione del progetto
        ' Started last, after the flags are reset; the worker resets FlgCloseComp and FlgAnnulla
        ' again itself.
        ThreadTx.Start()                                  ' Avvia il Thread Compila Progetto
    End Sub
    '*******************************************************************
    '  CLICK BOTTONE ANNULLA
    '*******************************************************************
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Only requests cancellation; the worker acts on it at its next pass of the .err wait
        ' loop, and the timer can also close once the thread has ended.
        FlgAnnulla = True
        ' Disabling the button keeps the request from being repeated while the worker finishes its
        ' current step.
        btnAnnulla.Enabled = False
    End Sub
    '*******************************************************************
    '  TIMER TESTI PER VISUALIZZAZIONE MESSAGGI UTENTE
    '*******************************************************************
    Private Sub TimerTesti_Tick(sender As Object, e As EventArgs) Handles TimerTesti.Tick
        Try
            ' Runs on each tick, so the labels always show the worker's latest text even when
            ' nothing else changes.
            lblMessaggio.Text = LabelMsg                            ' Messaggio
            lblInfo.Text = LabelInfo                                ' Informazioni   
            If FlgCloseComp Then
                ' Close is requested from inside the Tick handler; the timer is then stopped so
                ' the result dialog is not shown twice.
                Me.Close()                                       ' Chiude form
                TimerTesti.Enabled = False                       ' Disabilita timer
                ' Visualizza risultato compilazione
                If Not (MsgCompila = String.Empty) Then
                    ' The cancel text gets a warning icon; any other message gets information or
                    ' error according to FlgOK.
                    If MsgCompila = ResourcesLang(316) Then
                        MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, If(FlgOK, MessageBoxIcon.Information, MessageBoxIcon.Error))
                    End If
                End If
            ElseIf FlgAnnulla AndAlso Not ThreadTx.IsAlive Then
                ' The form closes only once the worker has ended; a step that does not check
                ' FlgAnnulla runs to its end first. The worker sets the same values itself when it
                ' sees the flag inside the wait loop.
                MsgCompila = ResourcesLang(316)                                       ' Compilazione annullata
                TitCompila = ResourcesLang(191)                                       ' Avviso
                FlgOK = False                                                         ' Flag errore = True
                FlgCloseComp = True                                                   ' Imposta flag chiusura form
            End If
        Catch ex As Exception
            ' The box has only an OK button; once the user dismisses it with OK, the form closes
            ' and the timer stops, whatever the worker is doing.
            If MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                Me.Close()                                       ' Chiude form
                TimerTesti.Enabled = False                       ' Disabilita timer
            End If
        End Try
    End Sub
#End Region

#Region "Compila"
    '*****************************************************************************
    '*****************************************************************************
    '  MAIN: COMPILAZIONE PROGETTO
    '*****************************************************************************
    '*****************************************************************************
    Public Sub CompilaProgetto()
        ' Carries the overall result: it stays False unless the compiler reports "ERRORS: NONE",
        ' option 2 forces success, or the terminal is not a PLC, and the pages.s20 check below can
        ' still clear it.
        Dim FlgRiavvioCompilatore As Boolean
        Dim fNameErr As String                                                            ' Nome file errori compilazione    
        Dim RigaErr As String = String.Empty
        Dim NumErr As Boolean
        Dim erSys As StreamReader = Nothing
        Dim timeout As Integer                                                            ' Timeout di attesa file .err da compilatore   
        Dim cntTime As Integer
        Dim cnt As Integer
        Dim cnt1 As Integer
        Try
            IdObjMap_16MB = 0&
            Diff_IdObjMap_16MB = 0&
            ' Reset again on the worker side so a stale close or cancel value cannot end this run
            ' early.
            FlgCloseComp = False                                                          ' Reset Flag chiusura (Ok/Abort)
            FlgAnnulla = False
            ' Ripristina valore PlC/Can-open (per ModePLCTerm disabilitato o Disabled)
            If Terminale.Opzioni(NUM_PAR_VAR) Then
                Terminale.Plc = SavePLC
                Terminale.CanOpen = SaveCAN
            End If
            '
            If Terminale.Plc Then
                ' Example: PathSys "Prj\Sys\plc.sys" gives SysDlcDirectory & "Prj\Sys". A PathSys
                ' with no backslash makes LastIndexOf return -1, Substring throws, and the outer
                ' Catch shows the message.
                NomeFile = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
            Else
                NomeFile = WorkDirectory
            End If
            ' Assegna valore ai parametri NumPag e NumAlr in base al display utilizzato (Paginatore ecc ecc...)
            If Terminale.Display.ToUpper = "NONE" Then                                    ' Per i terminali senza display..
                NumPag = 0
                NumAlr = 0
            Else
                ' "TEXT" selects the text collections; any other display value uses the graphic
                ' ones.
                NumPag = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
                NumAlr = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
            End If
            ' Crea file S20                                          
            If Not CreaS20() Then
                ' Each creation step may already have set a specific message; the generic one is
                ' used only when none was set.
                If MsgCompila = String.Empty Then
                    MsgCompila = ResourcesLang(874)                                       ' Errore Creazione file S20
                    TitCompila = ResourcesLang(427)                                       ' Errore creazione file S20!
                End If
                FlgOK = False                                                             ' Flag errore = True
                FlgCloseComp = True                                                       ' Imposta flag chiusura form
                Exit Sub
            End If
            ' Crea TextTable e Fonts per terminali Asm Can320 Lpi
            If Terminale.Plc AndAlso Terminale.LadderInterpretato Then
                ' AndAlso short-circuits, so fonts are created only for 65536-color terminals, and
                ' any other color depth skips this step without error.
                If NumColors = 65536 AndAlso Not CreaFontsAsmCAN() Then
                    ' Messaggio errore
                    If MsgCompila = String.Empty Then
                        MsgCompila = ResourcesLang(1308)                                  ' Errore creazione font
                        TitCompila = ResourcesLang(427)
                    End If
                    FlgOK = False                                                         ' Flag errore = True
                    FlgCloseComp = True                                                   ' Imposta flag chiusura form
                    Exit Sub
                End If
                '
                If Not CreaPagesAsmCAN() Then
                    If MsgCompila = String.Empty Then
                        MsgCompila = ResourcesLang(873)                                   ' Errore Creazione Tabella stringhe (PagesAsm)
                        TitCompila = ResourcesLang(427)                                   ' Errore
                    End If
                    FlgOK = False                                                         ' Flag errore = True
                    FlgCloseComp = True                                                   ' Imposta flag chiusura form
                    Exit Sub
                End If
                ' Each build step runs only if the previous one succeeded; the first failure ends
                ' the run with FlgCloseComp set.
                If Not CreaSetupAsm() Then                                                ' Crea setup.asm
                    If MsgCompila = String.Empty Then
                        MsgCompila = ResourcesLang(428)                                   ' Errore Creazione File Setup Asm
                        TitCompila = ResourcesLang(427)                                   ' Errore
                    End If
                    FlgOK = False                                                         ' Flag errore = True
                    FlgCloseComp = True                                                   ' Imposta flag chiusura form
                    Exit Sub
                End If
            End If
            ' Lancia il compilatore e attende il file errori
            If Terminale.Plc Then
                ' Delete file *.err
                For cnt = 0 To 10
                    Try
                        If File.Exists(NomeFile & "\Plc_h8s.err") Then
                            File.Delete(NomeFile & "\Plc_h8s.err")                        ' Cancella file compilazione
                        End If
                        If File.Exists(NomeFile & "\Plc_comp.err") Then
                            File.Delete(NomeFile & "\Plc_comp.err")                       ' Cancella file compilazione
                        End If
                        Exit For
                    Catch ex As Exception
                        If cnt = 10 Then Throw
                        Thread.Sleep(500)
                    End Try
                Next
                '
                LabelMsg = ResourcesLang(486)                                             ' Compilazione progetto
                ' No message is set on this failure, so the timer shows whatever MsgCompila
                ' already holds, or no dialog if it is empty.
                If Not LanciaGO_Bat() Then                                                ' Lancia compilazione
                    FlgOK = False                                                         ' Flag errore = True
                    FlgCloseComp = True                                                   ' Imposta flag chiusura form
                    Exit Sub
                End If
                ' With option 2 the loop becomes 51 passes, about 5 s, and each pass marks success
                ' without reading any file; only cancellation or the pages.s20 check can change
                ' that outcome.
                timeout = If(Terminale.Opzioni(2), 500, TIMEOUT_WAITCOMPILA)               ' Timeout di attesa file .err da compilatore
                '
                NumErr = False
                ' Short pause after launching, before the first check for the result file.
                System.Threading.Thread.Sleep(100)
                For cntTime = 0 To timeout Step 10
                    If Terminale.Opzioni(2) Then                                          ' OPT2: Forza download Asm
                        FlgRiavvioCompilatore = True
                    Else
                        If File.Exists(NomeFile & "\Plc_h8s.err") Or File.Exists(NomeFile & "\Plc_comp.err") Then
                            ' When both files exist, Plc_h8s.err is the one read.
                            fNameErr = If(File.Exists(NomeFile & "\Plc_h8s.err"), NomeFile & "\Plc_h8s.err", NomeFile & "\Plc_comp.err")
                            ' Carica file errori
                            For cnt1 = 0 To 10                ' Apre il file errori (più tentativi)
                                Try
                                    If Not (erSys Is Nothing) Then erSys.Close() : erSys = Nothing
                                    erSys = New StreamReader(fNameErr, Encoding.UTF8)
                                    Exit For
                                Catch ex As Exception
                                    Thread.Sleep(500)   ' Il file è già utilizzato da un altra applicazione => attendi 500ms e ritenta l'apertura
                                End Try
                            Next
                            ' Only the first non-empty line is examined; an empty file leaves
                            ' NumErr False, so the loop keeps polling until the compiler writes
                            ' content.
                            While erSys IsNot Nothing AndAlso Not (erSys.EndOfStream)     '-------------------------------------------------
                                RigaErr = erSys.ReadLine
                                If Not (RigaErr = String.Empty) Then                      '
                                    ' Success means that line is exactly "ERRORS: NONE"
                                    ' (case-insensitive); any other first line is a failure and is
                                    ' kept in RigaErr for the error message.
                                    FlgRiavvioCompilatore = (RigaErr.ToUpper = "ERRORS: NONE")
                                    NumErr = True                                         ' Attiva Flag di Completamento Programmazione 
                                    Exit While
                                End If
                            End While                                                     '-------------------------------------------------
                            If Not (erSys Is Nothing) Then erSys.Close()
                            If NumErr Then
                                ' Brief pause after a result is found, before leaving the loop.
                                System.Threading.Thread.Sleep(100)
                                Exit For
                            End If
                        End If
                    End If
                    ' Cancellation is seen once per pass, so a click on Annulla ends the run
                    ' within about 100 ms plus any file-open retries in progress.
                    If FlgAnnulla Then
                        MsgCompila = ResourcesLang(316)                                   ' Compilazione annullata
                        TitCompila = ResourcesLang(191)                                   ' Avviso
                        FlgOK = False                                                     ' Flag errore = True
                        FlgCloseComp = True                                               ' Imposta flag chiusura form
                        Exit Sub
                    End If
                    ' Example: cntTime = 250 shows "2.5 sec.", which matches real time because
                    ' each 10 steps of cntTime take 100 ms.
                    LabelInfo = String.Concat(Format((cntTime / 100), "0.0"), " sec.")
                    System.Threading.Thread.Sleep(100)
                Next
                ' Verifica presenza pages.s20
                If Terminale.LadderInterpretato And Dir(NomeFile & "\pages.s20") = String.Empty Then
                    FlgRiavvioCompilatore = False
                End If
            Else
                ' Non-PLC terminals need no external compiler, so success follows directly from
                ' the S20 step.
                FlgRiavvioCompilatore = True
                System.Threading.Thread.Sleep(200)
            End If
            If FlgRiavvioCompilatore Then
                ' user.s20 is seeded from pages.s20 only when absent, so an existing user.s20 is
                ' never replaced here.
                If Terminale.LadderInterpretato And Not File.Exists(NomeFile & "\user.s20") Then
                    File.Copy(NomeFile & "\pages.s20", NomeFile & "\user.s20", True)
                End If
                LabelMsg = ResourcesLang(485)                                             ' Compilazione completata
                LabelInfo = String.Empty
                ' Clearing the message makes the timer close the form without a dialog.
                MsgCompila = String.Empty
                TitCompila = String.Empty
                FlgOK = True                                                              ' Flag errore = False
                FlgCloseComp = True                                                       ' Imposta flag chiusura form
            Else
                ' With no .err file at all the loop ran out of time, and the text marks this as
                ' not found; otherwise the compiler's first line is appended.
                If Not File.Exists(NomeFile & "\Plc_h8s.err") And Not File.Exists(NomeFile & "\Plc_comp.err") Then
                    MsgCompila = String.Concat(ResourcesLang(112), "! File '.err' Not Found! ", RigaErr) ' Errore
                    TitCompila = ResourcesLang(427)                                       ' Errore
                Else
                    MsgCompila = String.Concat(ResourcesLang(112), "! ", RigaErr)         ' Errore
                    TitCompila = ResourcesLang(427)                                       ' Errore
                End If
                FlgOK = False                                                             ' Flag errore = True
                FlgCloseComp = True                                                       ' Imposta flag chiusura form
            End If
        Catch ex As Exception                                                             ' Mostra errore
            ' Any unexpected exception, including a rethrown delete failure, ends the run as an
            ' error showing the exception text.
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(427)                                               ' Errore
            FlgOK = False                                                                 ' Flag errore = True
            FlgCloseComp = True                                                           ' Imposta flag chiusura form
        Finally
            ' Ripristina valore PlC/Can-open (per ModePLCTerm disabilitato o Disabled)
            If Terminale.Opzioni(NUM_PAR_VAR) Then
                ' Runs on every exit, including the early Exit Sub paths; with ModePLCTerm set,
                ' Plc and CanOpen are left False after compiling, otherwise the saved values are
                ' restored.
                Terminale.Plc = If(Terminale.ModePLCTerm, False, SavePLC)
                Terminale.CanOpen = If(Terminale.ModePLCTerm, False, SaveCAN)
            End If
            If Not (erSys Is Nothing) Then erSys.Close()                                  ' chiude il file 
            ' Closes the shared FileWriter in case a creation step left it open after failing.
            If Not (FileWriter Is Nothing) Then FileWriter.Close()
        End Try
    End Sub

#End Region

End Class
