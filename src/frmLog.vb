Option Compare Text
Option Explicit On

Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Dialog that edits a copy of Logs and the EEPROM log start; only OK commits them.
''' </summary>
Public Class frmLog

    ''' <summary>
    ''' Start of the log area in 256-byte units, e.g. 0x60 for 0x6000.
    ''' </summary>
    Private TmpStartLogAddr As Integer ' salvataggio temporaneo di StartEEpromRiceAddr
    ''' <summary>
    ''' Working copy of Logs. Only SalvaTuttiLog writes it back, on OK.
    ''' </summary>
    Private SaveLogs As List(Of StrutturaLog) ' Backup locale dei Log
    ''' <summary>
    ''' Index into SaveLogs of the log shown in the boxes.
    ''' </summary>
    Private IdLog As Integer ' indice del file corrente

    ' Range dei valori text
    Private MinValueText As Integer
    Private MaxValueText As Integer

    ' dimensione massima del blocco log da condividere via WEB e costante che indica dall'inizio dei dati del log il DATA.001
    Private Const FIRST_DATA_LOG As Integer = 372
    Private Const DIM_MAX_LOG_ALLEGATO As Integer = 12288 ' dimensione massima del log accettata dal portale

#Region "Gestione del LOG"
    Public Sub New()

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Commits only when every check passes. Until then all edits live in SaveLogs and Logs is
    ''' untouched.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' esco e abortisco se ci sono dati non validi
        SaveLog() ' salva il log corrente

        ' controllo coerenza dei campi, che non siano dei "ritorni a zero" di flusso inversi
        For IndexLog As Integer = 0 To SaveLogs.Count - 1
            ' This runs on every log, active or not, so a log with Start set and Stop still 0 also
            ' blocks OK. The stored values are text, and CInt converts them.
            If CInt(SaveLogs(IndexLog).Log_Stop) < CInt(SaveLogs(IndexLog).Log_Start) Then
                MessageBox.Show(ResourcesLang(1274), ResourcesLang(112) & " Log n^ " & (IndexLog + 1).ToString, _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next IndexLog

        ' controllo che i LOG definiti stiano tutti nello spazio ammesso allocato alla EEprom
        If Not ControllaSpazioLogDisponibile() Then Exit Sub

        ' SalvaTuttiLog calls SaveLog again, then copies SaveLogs onto Logs index by index, so
        ' both lists must have the same count.
        SalvaTuttiLog() ' storicizza le modifiche su tutti i LOGs
        AggiornaRisorseAttive() ' aggiornamento delle risorse"attive di sistema
        ' The slider value is in 256-byte units, so 0x60 becomes 0x6000.
        Terminale.StartLogAddr = TmpStartLogAddr * 256 ' salvataggio dell'indirizzo iniziale riservato all'area del Log in EEPROM
        Me.Close()

    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        ' Closes without copying SaveLogs or TmpStartLogAddr back, so Logs and
        ' Terminale.StartLogAddr keep their earlier values.
        Me.Close()

    End Sub
    Private Sub frmLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            ' F1 does nothing here; help opens on F11. KeyPreview lets the form see keys before
            ' the focused control.
            Case Keys.F1

            Case Keys.F11

                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "LogandRecipesManagement.htm")

                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

        End Select

    End Sub
    Private Sub frmLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Cambio dell'icona
        Me.Icon = SceltaIconaForm()

        ' Inizializzazione del log
        SetupEventHandlers()

        ' inizializzazione della grafica
        AggiornaTestiGestioneLog() ' traduzione lingua

        cmbLog.Items.Clear()
        ' The items show 1-based numbers, while SelectedIndex is the 0-based index into SaveLogs.
        For k = 0 To NumLogs - 1
            cmbLog.Items.Add(k + 1)
        Next k
        ' This also raises cmbLog_SelectedIndexChanged, which returns early because SaveLogs does
        ' not exist yet.
        cmbLog.SelectedIndex = 0 ' riporta all'inizio

        ' abilita o meno la selezione delle info in FLASH
        If Terminale.Microprocessore.Contains("ARM") AndAlso NumColors = 65536 Then
            rbFlash.Enabled = True
        Else
            rbFlash.Enabled = False
        End If

        ' inzializzazione della memorizzazione dei parametro del log
        CaricaTuttiLogs() ' legge tutti i dati dei log, che sono stati caricati
        LoadLog() ' visualizzazione  dei parametri del log corrente

        ' inizializzazione della posizione di partenza del Log in EEPROM
        If Terminale.StartLogAddr = 0 Then
            ' inizializzazione per sicurezza
            Terminale.StartLogAddr = &H6000
        End If
        ' Stored in 256-byte units, e.g. 0x6000 / 0x100 = 0x60. The division yields a Double, and
        ' CType rounds it to the nearest integer.
        TmpStartLogAddr = CType(Terminale.StartLogAddr / &H100, Integer)
        TrackBarLogAddr.Minimum = &H30
        TrackBarLogAddr.Maximum = &H80
        ' Set after the new range, because TrackBar.Value throws outside Minimum..Maximum.
        ' StartLogAddr must therefore lie between 0x3000 and 0x8000.
        TrackBarLogAddr.Value = TmpStartLogAddr
        AggiornaGrafica()

    End Sub
    Private Sub AggiornaTestiGestioneLog()

        Me.Text = ResourcesLang(1264)
        btnAnnulla.Text = ResourcesLang(10)
        lblTitolo.Text = ResourcesLang(1265) & " : n^ "
        lblLogAttivo.Text = ResourcesLang(1271)
        lblLogNonAttivo.Text = ResourcesLang(1272)
        lblInfoLogAttivo.Text = ResourcesLang(1273)

        lblStartLogAddr.Text = "EEPROM : " & ResourcesLang(1258)
        lblStartLogAddr.Text = "EEPROM : " & ResourcesLang(1255)
        lblAreaRicette.Text = ResourcesLang(1256)
        lblAreaLog.Text = ResourcesLang(1257)
        lblColonna.Text = ResourcesLang(64)
        lblLogTitolo.Text = ResourcesLang(666)

    End Sub
    Private Sub rbFlash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFlash.CheckedChanged

        ' modifica l'etichetta della denominazione della dimensione del Log

        If rbFlash.Checked Then
            ' DATA index of this field. Each log owns four consecutive DATA starting at 372.
            ' Example: the size field of the second log is 372 + 1 * 4 + 3 = 379.
            lblLogDim.Text = "4. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 3).ToString & "] " & ResourcesLang(228) & " (KBytes)"
        Else
            lblLogDim.Text = "4. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 3).ToString & "] " & ResourcesLang(1269)
        End If
        ' The size estimate depends on the storage type, so it is recomputed on every switch.
        ControllaLogAttivo() ' controllo dei dati per vedere se si attiva o meno il LOG

    End Sub
    Private Sub SalvaTuttiLog()

        ' salvataggio del log corrente
        SaveLog()
        ' trasferimento delle modifiche dal backup locale, agli originali
        For IndexLog = 0 To Logs.Count - 1
            With Logs(IndexLog)
                .Log_Start = SaveLogs(IndexLog).Log_Start
                .Log_Stop = SaveLogs(IndexLog).Log_Stop
                .Log_Time = SaveLogs(IndexLog).Log_Time
                .Log_Dim = SaveLogs(IndexLog).Log_Dim
                .Log_In_Flash = SaveLogs(IndexLog).Log_In_Flash
                Array.Resize(.Log_Titles, SaveLogs(IndexLog).Log_Titles.Count) ' dimensiona correttamente
                For Index = 0 To SaveLogs(IndexLog).Log_Titles.Count - 1 ' copia tutti gli elemnti su un nomento sicuro
                    .Log_Titles(Index) = SaveLogs(IndexLog).Log_Titles(Index)
                Next Index
            End With
        Next IndexLog

    End Sub
    Private Sub CaricaTuttiLogs()
        ' crea una baciata di dati temporaneo prima di ristrutturare tutti gli elementi per le dimensioni dei vari Log
        ' rilegge tutti i dati dei log in memoria e li copia in locale
        SaveLogs = New List(Of StrutturaLog)
        SaveLogs.Clear()
        For IndexLog As Integer = 0 To Logs.Count - 1

            '  salva la situazione pregressa nel nuovo array temporaneo
            SaveLogs.Add(New StrutturaLog)
            With SaveLogs(IndexLog)
                .Log_Start = Logs(IndexLog).Log_Start
                .Log_Stop = Logs(IndexLog).Log_Stop
                .Log_Time = Logs(IndexLog).Log_Time
                .Log_Dim = Logs(IndexLog).Log_Dim
                .Log_In_Flash = Logs(IndexLog).Log_In_Flash
                Array.Resize(.Log_Titles, Logs(IndexLog).Log_Titles.Count) ' risistema correttamente l'array nelle dimensioni
                For Index = 0 To Logs(IndexLog).Log_Titles.Count - 1
                    .Log_Titles(Index) = Logs(IndexLog).Log_Titles(Index)
                Next Index
            End With

        Next IndexLog

    End Sub
    Private Sub cmbLog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLog.SelectedIndexChanged

        ' Load sets cmbLog.SelectedIndex before CaricaTuttiLogs creates SaveLogs. This exit skips
        ' that first event, and Load then calls LoadLog itself.
        If SaveLogs Is Nothing Then Exit Sub
        ' SaveLog must run first. It writes the boxes into the log at the old IdLog, and LoadLog
        ' then moves IdLog to the new selection.
        SaveLog() ' salva il log corrente
        LoadLog() ' visualizza il nuovo log prescelto e aggiorna l'ID visualizzato

    End Sub
    Private Sub SaveLog()
        ' salvataggio del log corrente

        SaveLogs(IdLog).Log_Start = txtValLogStart.Text
        SaveLogs(IdLog).Log_Stop = txtValLogStop.Text
        SaveLogs(IdLog).Log_Time = txtValLogTime.Text
        SaveLogs(IdLog).Log_Dim = txtValLogDim.Text
        SaveLogs(IdLog).Log_In_Flash = rbFlash.Checked

        ' aggiornamento del titolo 
        If cmbLogColonna.SelectedIndex >= 0 AndAlso cmbLogColonna.SelectedIndex < SaveLogs(IdLog).Log_Titles.Count Then
            SaveLogs(IdLog).Log_Titles(cmbLogColonna.SelectedIndex) = txtTitolo.Text
        End If
        If cmbLogColonna.Items.Count > 0 AndAlso SaveLogs(IdLog).Log_Titles.Count > cmbLogColonna.Items.Count Then
            Array.Resize(SaveLogs(IdLog).Log_Titles, cmbLogColonna.Items.Count)
        End If
    End Sub
    Private Sub LoadLog()
        ' visualizzazione  dei parametri del log corrente

        IdLog = cmbLog.SelectedIndex
        ' IdLog must hold the new log before any Text below is set. Each assignment raises
        ' TextChanged, and AggiornaTitolo then resizes the titles of SaveLogs(IdLog).
        If IdLog < 0 Then IdLog = 0
        lblInfoLog.Text = ""
        lblLogStart.Text = "1. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 0).ToString & "] " & ResourcesLang(1266)
        txtValLogStart.Text = SaveLogs(IdLog).Log_Start
        lblLogStop.Text = "2. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 1).ToString & "] " & ResourcesLang(1267)
        txtValLogStop.Text = SaveLogs(IdLog).Log_Stop
        lblLogTime.Text = "3. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 2).ToString & "] " & ResourcesLang(1268) & " (min)"
        txtValLogTime.Text = SaveLogs(IdLog).Log_Time
        ' On other terminals the stored Log_In_Flash is not shown, and the next SaveLog writes
        ' False back for this log.
        If Terminale.Microprocessore.Contains("ARM") AndAlso NumColors = 65536 Then
            rbFlash.Checked = SaveLogs(IdLog).Log_In_Flash
            rbEEprom.Checked = Not SaveLogs(IdLog).Log_In_Flash
        Else
            rbFlash.Checked = False
            rbEEprom.Checked = True
        End If
        If rbFlash.Checked Then
            lblLogDim.Text = "4. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 3).ToString & "] " & ResourcesLang(228) & " (KBytes)"
        Else
            lblLogDim.Text = "4. [DATA" & Separatore & (FIRST_DATA_LOG + cmbLog.SelectedIndex * 4 + 3).ToString & "] " & ResourcesLang(1269)
        End If
        txtValLogDim.Text = SaveLogs(IdLog).Log_Dim
        AggiornaTitolo()
        ControllaLogAttivo()

    End Sub
    Private Sub ControllaLogAttivo()
        'Determina lo stato del Log, se è attivo o meno

        Dim AreaIsValid As Boolean
        Dim Len As Integer, Size As Long, LenInFlash As Long

        ' Only Start, Stop and Dim decide AreaIsValid; Time is not tested. The test compares text,
        ' so it relies on empty boxes having been turned into "0".
        If txtValLogStart.Text <> "0" AndAlso txtValLogStop.Text <> "0" AndAlso txtValLogDim.Text <> "0" Then

            AreaIsValid = True
            If CInt(txtValLogStop.Text) >= CInt(txtValLogStart.Text) Then
                ' Attachment estimate. In EEPROM, Start 10, Stop 14, Dim 100 gives (5 * 6 + 20) *
                ' 100 + 5 * 10 + 9 = 5059 bytes, under 12288.
                Size = ((CInt(txtValLogStop.Text) - CInt(txtValLogStart.Text) + 1) * 6) + 20 ' dimensioni rapportate al tempo ( 6 byte per ogni intervallo)
                If rbFlash.Checked Then
                    ' i dati vengono salvati per multipli di 512 byte
                    LenInFlash = CLng(txtValLogDim.Text) * 512 ' dimensione del log saved in Flash
                    ' In flash, Dim 4 gives 2048 bytes, and 2048 / 6 rounds to 341 samples. The
                    ' same range then gives 50 * 341 + 59 = 17109 bytes, over the limit.
                    Size *= CLng(LenInFlash / 6) ' numero massimo di campionamenti per la dimensione
                Else
                    ' dati in EEPROM
                    Size *= CLng(txtValLogDim.Text) ' occupazione effettiva
                End If
                Size += ((CInt(txtValLogStop.Text) - CInt(txtValLogStart.Text) + 1) * 10) + 9 ' dimensioni rapportate al numero dei campionamenti determinato
                lblInfoLog.Text = ResourcesLang(1278) & " " & Size.ToString & " / " & DIM_MAX_LOG_ALLEGATO.ToString & " Bytes"
                lblInfoLog.BackColor = If(Size > DIM_MAX_LOG_ALLEGATO, Color.Red, Color.Lime)
            End If

            ' Uses the same byte formula as LogLen in ControllaSpazioLogDisponibile, so keep the
            ' two in step. Example: Start 10, Stop 14, Dim 100 gives (5 + 3) * 100 = 800.
            Len = ((CInt(txtValLogStop.Text) - CInt(txtValLogStart.Text) + 1) + 3) * CInt(txtValLogDim.Text) ' dimensioni statiche
            If rbFlash.Checked Then
                lblDimensioneLog.Text = ResourcesLang(1280) & " = " & txtValLogDim.Text & " KB"
            Else
                lblDimensioneLog.Text = ResourcesLang(1280) & " = " & Len.ToString
            End If
        Else
            AreaIsValid = False
        End If

        lblDimensioneLog.Visible = AreaIsValid
        If Not AreaIsValid Then
            lblInfoLog.Visible = AreaIsValid
        Else
            ' The estimate label shows both within the limit and over it, in red.
            ' When Stop < Start the estimate is skipped, and the label keeps its previous text and
            ' colour.
            lblInfoLog.Visible = True
        End If

        ' lblLogAttivo and lblLogNonAttivo share one position, and exactly one of them is visible.
        lblLogAttivo.Visible = AreaIsValid
        lblLogNonAttivo.Visible = Not AreaIsValid

    End Sub
    Private Function ControllaSpazioLogDisponibile() As Boolean
        ' esegue un check sulla corrispondente disponibilità dello spazio richiesto in memoria EEPROM/Flash

        Const DIM_EEPROM As Integer = &H8000
        Const DIM_FLASH As Integer = &H8000

        ' Holds indexes 0 to 7, so SaveLogs must not hold more than eight logs.
        Dim LogLen(7) As Integer ' lunghezza in byte del Log estero
        Dim TotalUsedSpaceInEEprom As Integer ' spazio totale occupato dai LOGs in EEPROM
        Dim EEpromPossibleFreeSpace As Integer ' spazio di EEPROM Free
        Dim TotalUsedSpaceInFlash As Integer ' spazio totale occupato dai LOGs in FLASH
        Dim FlashPossibleFreeSpace As Integer ' spazio di FLASH Free
        ' EEPROM logs run from the start address up to 0x8000. With 0x60 that leaves 0x8000 -
        ' 0x6000 = 8192 bytes.
        EEpromPossibleFreeSpace = DIM_EEPROM - (TmpStartLogAddr * 256)
        FlashPossibleFreeSpace = DIM_FLASH ' la FLASH è tutta dedicata ai Logs
        TotalUsedSpaceInEEprom = 0
        TotalUsedSpaceInFlash = 0

        ' leggi in memoria la quantità di spazio utilizzato da tutti i Log in EEPROM e Flash
        ' prendiamo in input le nuove dimensioni in byte del log corrente
        ' devono essere controllate a priori del salvataggio, se vuote o con lunghezze inaccettabili
        For IndexLog = 0 To SaveLogs.Count - 1

            ' An inactive log counts 0 bytes. An active log with Start 10, Stop 14, Dim 100 uses
            ' (5 + 3) * 100 = 800 bytes.
            If SaveLogs(IndexLog).Log_Start = "0" OrElse SaveLogs(IndexLog).Log_Stop = "0" OrElse _
               SaveLogs(IndexLog).Log_Dim = "0" Then
                ' log non attivo
                LogLen(IndexLog) = 0
            Else
                ' calcolo in bytes del log
                ' start log + termination char + checksum
                LogLen(IndexLog) = ((CInt(SaveLogs(IndexLog).Log_Stop) - CInt(SaveLogs(IndexLog).Log_Start) + 1) + 3) * CInt(SaveLogs(IndexLog).Log_Dim)
            End If

            ' Flash use adds Log_Dim alone, shown as KB, whether or not the log is active.
            If SaveLogs(IndexLog).Log_In_Flash Then
                ' log in flash
                TotalUsedSpaceInFlash += CInt(SaveLogs(IndexLog).Log_Dim)
            Else
                ' log in eeprom
                TotalUsedSpaceInEEprom += LogLen(IndexLog)
            End If

        Next IndexLog

        ' controllo della disponibilità di spazio sulla EEPROM
        If TotalUsedSpaceInEEprom > EEpromPossibleFreeSpace Then
            ' scrivi un messaggio di attenzione
            Dim Msg As String
            Msg = "EEPROM : " & ResourcesLang(1277)
            For IndexLog = 0 To SaveLogs.Count - 1
                If LogLen(IndexLog) > 0 AndAlso Not SaveLogs(IndexLog).Log_In_Flash Then Msg &= vbCrLf & ResourcesLang(228) & " Log n^ " & (IndexLog + 1).ToString & " = " & LogLen(IndexLog)
            Next IndexLog
            Msg &= vbCrLf & vbCrLf & ResourcesLang(475) & " = " & TotalUsedSpaceInEEprom
            Msg &= vbCrLf & ResourcesLang(1276) & " = " & EEpromPossibleFreeSpace
            MessageBox.Show(Msg, ResourcesLang(1275), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False ' non disponibile
        End If

        ' controllo della disponibilità di spazio sulla FLASH
        If TotalUsedSpaceInFlash > FlashPossibleFreeSpace Then
            ' scrivi un messaggio di attenzione
            Dim Msg As String
            Msg = "FLASH : " & ResourcesLang(1277)
            For IndexLog = 0 To SaveLogs.Count - 1
                If LogLen(IndexLog) > 0 AndAlso SaveLogs(IndexLog).Log_In_Flash Then Msg &= vbCrLf & ResourcesLang(228) & " Log n^ " & (IndexLog + 1).ToString & " = " & SaveLogs(IndexLog).Log_Dim
            Next IndexLog
            Msg &= vbCrLf & vbCrLf & ResourcesLang(475) & " = " & TotalUsedSpaceInFlash & " KB"
            Msg &= vbCrLf & ResourcesLang(1276) & " = " & FlashPossibleFreeSpace & " KB"
            MessageBox.Show(Msg, ResourcesLang(1275), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False ' non disponibile
        End If

        Return True ' Disponibile

    End Function
    Private Sub SetupEventHandlers()
        For Each Ctrl As Control In PanelLog.Controls
            ' txtTitolo is left out so titles accept any text. The other boxes get the digit-only
            ' and clamp handlers.
            If TypeOf Ctrl Is KryptonTextBox AndAlso Ctrl.Name <> "txtTitolo" Then
                AggiungiEventiTextBox(Ctrl)
            End If
        Next
    End Sub
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)

        ' Per comodità, definiamo il controllo come un Krypton TextBox
        Dim txt As KryptonTextBox = CType(Ctrl, KryptonTextBox)

        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub
    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim txt As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        txt.SelectAll()

    End Sub
    Private Sub Controls_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Gestisce solo i valori numerici con e senza tasto SHIFT
        ' inoltre i tasti "Back/Canc" per la modifica
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub ' estende alle funzionalità della tastiera la cancellazione e il Copia/Incolla

        ' Se il tasto alt o ctrl, o shift viene premuto, il tasto viene soppresso
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True

        ' Consenti solo i tasti numerici sulla tastiera standard.
        If (e.KeyValue >= Keys.D0 AndAlso e.KeyValue <= Keys.D9) OrElse
           (e.KeyValue >= Keys.NumPad0 AndAlso e.KeyValue <= Keys.NumPad9) OrElse
           (e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse
            e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse
            e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
        Else
            ' Every other key is dropped, including minus and letters, so typed values stay
            ' non-negative integers.
            e.SuppressKeyPress = True
        End If

    End Sub
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim txt As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        Dim Valore As Integer
        Try

            MinValueText = 0
            ' Writing "0" raises TextChanged again. That nested pass finds a number in range and
            ' returns.
            If txt.Text = String.Empty Then txt.Text = "0"
            If Not Integer.TryParse(txt.Text, Valore) Then txt.Text = "0"
            ' controlla il range delle dimensioni dei TEXTBOX
            If txt.Name = "txtValLogStart" OrElse txt.Name = "txtValLogStop" Then
                ' Start and Stop are capped at NumDATA. Time and Dim are capped at 65535, the
                ' largest 16-bit unsigned value.
                MaxValueText = NumDATA
            Else
                MaxValueText = 65535
            End If

        Catch ex As Exception
            ' If the range lookup fails, the cap becomes 0 and Finally forces the field to 0.
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' correzione del valore cambiabile
            If Convert.ToInt32(txt.Text) < MinValueText Then
                txt.Text = MinValueText.ToString
            End If
            ' Writing the clamped value re-raises TextChanged. The second pass is in range and
            ' stops.
            If Convert.ToInt32(txt.Text) > MaxValueText Then
                txt.Text = MaxValueText.ToString
            End If
            ControllaLogAttivo()
        End Try

    End Sub
#End Region

#Region "Gestione del LOG Address"
    Private Sub TrackBarLogAddr_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarLogAddr.Scroll

        TmpStartLogAddr = TrackBarLogAddr.Value
        AggiornaGrafica()

    End Sub
    Private Sub AggiornaGrafica()
        ' Hex gives the high byte and "00" adds the low byte, so 0x60 shows as "0x6000".
        lblAddress.Text = "0x" & Hex(TmpStartLogAddr) & "00"
        ' The recipe panel height scales over the span 0x30..0x80, which is 0x50 steps. Example:
        ' Height 163 at 0x60 gives 163 - CInt(48 * 163 / 80) = 163 - 98 = 65. At 0x30 the panel is
        ' full, and at 0x80 it is empty.
        PanelArea.Height = PanelLogAddr.Height - CInt((TmpStartLogAddr - &H30) * PanelLogAddr.Height / &H50)
        lblAreaLog.Text = ResourcesLang(1257) & vbCrLf & lblAddress.Text & " - 0x8000"
        lblAreaRicette.Text = ResourcesLang(1256) & vbCrLf & "0x3000 - " & lblAddress.Text
    End Sub
#End Region

#Region "Gestione della Colonna del Titolo"
    ''' <summary>
    ''' This handler is wired by Handles at construction, so it runs before Controls_TextChanged,
    ''' which Load adds later. It can see text before it is clamped, and it runs again when the
    ''' clamp rewrites the text.
    ''' </summary>
    Private Sub LenLog_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValLogStart.TextChanged, txtValLogStop.TextChanged
        AggiornaTitolo()
    End Sub
    Private Sub AggiornaTitolo()

        ' biance la combo delle colonne
        cmbLogColonna.Items.Clear()
        ' With the combo cleared, SelectedIndex is -1, so txtTitolo_TextChanged skips and the
        ' stored title is not overwritten.
        txtTitolo.Text = String.Empty

        ' verifica che i dati siano sufficienti a dimensionare le colonne del titolo
        Dim Valore As Integer
        If Integer.TryParse(txtValLogStop.Text, Valore) AndAlso Integer.TryParse(txtValLogStart.Text, Valore) AndAlso _
           CInt(txtValLogStop.Text) > CInt(txtValLogStart.Text) AndAlso (CInt(txtValLogStop.Text) - CInt(txtValLogStart.Text)) > 0 Then

            Dim Len As Integer
            Len = CInt(txtValLogStop.Text) - CInt(txtValLogStart.Text)
            ' Allows at most 256 columns, 0 to 255. Example: Start 10, Stop 14 gives Len 4 and
            ' columns 0 to 4. Equal Start and Stop give no columns.
            If Len > 255 Then
                Len = 255
            End If

            ' conta quanti DATI sono presenti nel Log
            For K = 0 To Len
                cmbLogColonna.Items.Add(K)
            Next

            ' ridimensiona e rivisualizza il titolo
            If SaveLogs(IdLog).Log_Titles.Count < Len + 1 Then Array.Resize(SaveLogs(IdLog).Log_Titles, Len + 1)
            cmbLogColonna.SelectedIndex = 0
            txtTitolo.Text = SaveLogs(IdLog).Log_Titles(0)

        End If

    End Sub
    Private Sub cmbLogColonna_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLogColonna.SelectedIndexChanged

        ' Guards against the -1 index raised while the column list is cleared.
        If cmbLogColonna.SelectedIndex >= 0 AndAlso cmbLogColonna.SelectedIndex < SaveLogs(IdLog).Log_Titles.Count Then
            txtTitolo.Text = SaveLogs(IdLog).Log_Titles(cmbLogColonna.SelectedIndex)
        End If

    End Sub
    Private Sub txtTitolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitolo.TextChanged

        If cmbLogColonna.SelectedIndex >= 0 AndAlso cmbLogColonna.SelectedIndex < SaveLogs(IdLog).Log_Titles.Count Then
            SaveLogs(IdLog).Log_Titles(cmbLogColonna.SelectedIndex) = txtTitolo.Text
        End If

    End Sub
#End Region

End Class
