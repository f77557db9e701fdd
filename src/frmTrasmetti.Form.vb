' Runs one transfer to the connected terminal on a background thread while this form stays
' responsive. The Load handler picks a worker method from FlgTx and the Terminale properties and
' starts it on ThreadTx. The worker reports progress through LabelStato, ValByteTX and
' ValByteTotali, and at the end calls Termina and sets Messaggio, Titolo, FlgOK and FlgClose. The
' cancel button and closing the form set FlgAnnulla, which each worker polls between steps. Option
' Compare Text makes the = comparisons of strings, such as Terminale.Nome = "GTS_240",
' case-insensitive, but String.Contains("ARM") is still case-sensitive.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports System.Threading
Partial Public Class frmTrasmetti
    Inherits KryptonForm

#Region "Dichiarazioni Variabili"

#End Region
#Region "Form"


    ''' <summary>
    ''' Decides what to send and how, then returns at once; the worker thread does all the port I/O.
    ''' When the needed file is missing, no thread is started, ThreadTx stays Nothing, and
    ''' FormClosing skips the Join.
    ''' </summary>
    Private Sub frmTrasmetti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        tssLabelCOM.Image = If(FlgRemote, My.Resources.Remote, My.Resources.PortaCOM)
        ' Reset on every open so the fields from an earlier transfer don't leak into this one.
        TimeOutTx = 1500 ' in questo modo lascio attendere 1,5 sec prima delle R/W dei tempi
        FlgClose = False
        FlgAnnulla = False
        AggiornaTestiTrasmissione()
        ' The packet size is 32 only when Microprocessore is exactly "2134"; every other micro
        ' uses LOAD_LEN.
        DimPack = If(Terminale.Microprocessore = "2134", 32, LOAD_LEN)
        ' FlgTx picks the job: 0 sends the boot file, 1 the system file, 2 or 5 the application, 3
        ' the PLC pages.s20, 6 the HTML fsdata.s20, and 7 runs CheckLoadedPages on pages.s20.
        Select Case FlgTx
            Case 0
                If AggiornaBoot() Then
                    MyBase.Text = ResourcesLang(150) & " - " & ResourcesLang(311)
                    lblNomeFile.Text = NomeFileBoot
                    If Terminale.Microprocessore.Contains("ARM") Then
                        ThreadTx = New System.Threading.Thread(AddressOf LoadBootARM)
                    Else
                        ThreadTx = New System.Threading.Thread(AddressOf EseguiAggiornaBoot)
                    End If
                    ThreadTx.Start()
                End If
            Case 1
                If AggiornaSistemaOperativo() Then
                    ' SendMenu is sent before the system transfer only when the ProtocolloTX
                    ' setting is not 0.
                    If My.Settings.ProtocolloTX <> 0 Then SendMenu()
                    MyBase.Text = ResourcesLang(150) & " - " & ResourcesLang(418)
                    lblNomeFile.Text = NomeFileSys
                    If Terminale.Microprocessore.Contains("ARM") Then
                        ThreadTx = New System.Threading.Thread(AddressOf TxProgrammaARM)
                        ThreadTx.Start()
                    ElseIf Terminale.CanOpen Then
                        ThreadTx = New System.Threading.Thread(AddressOf TxProgrammaFujitsu)
                        ThreadTx.Start()
                    Else
                        ThreadTx = New System.Threading.Thread(AddressOf EseguiProceduraTrasmissione)
                        ' EseguiProceduraTrasmissione takes a parameter, so it starts through the
                        ' parameterized Start; "SYS" here and "GOD" for the application choose
                        ' which file it sends.
                        ThreadTx.Start("SYS")
                    End If
                End If
            Case 2, 5
                If AggiornaApplicazione() Then
                    MyBase.Text = ResourcesLang(150) & " - " & ResourcesLang(419)
                    lblNomeFile.Text = NomeFileApply
                    If Terminale.Micro36109 Then
                        ThreadTx = New System.Threading.Thread(AddressOf TxApplication36109)
                        ThreadTx.Start()
                    ElseIf Terminale.CanOpen OrElse Terminale.Microprocessore.Contains("ARM") Then
                        If FlgRemote Then
                            ' This uses And, not AndAlso, so both conditions are always evaluated.
                            ' Only an ARM micro with NumColors equal to APPLI_START sends from
                            ' remote through TxFileDaRemoto.
                            If Terminale.Microprocessore.Contains("ARM") And NumColors = APPLI_START Then
                                ThreadTx = New System.Threading.Thread(AddressOf TxFileDaRemoto)
                            Else
                                ThreadTx = New System.Threading.Thread(AddressOf TxFileToSerialFlash)
                            End If
                        Else
                            ThreadTx = New System.Threading.Thread(AddressOf TxApplicationCAN)
                        End If
                        ThreadTx.Start()
                    ElseIf Terminale.Versione_D Then
                        ThreadTx = New System.Threading.Thread(AddressOf EseguiAggiornaApplicazioneVersioneD)
                        ThreadTx.Start()
                    Else
                        ThreadTx = New System.Threading.Thread(AddressOf EseguiProceduraTrasmissione)
                        ThreadTx.Start("GOD")
                    End If
                End If

            Case 3
                If Terminale.Plc Then
                    ' Keeps PathSys up to its last backslash, so a PathSys of "\X\sys.s20" gives
                    ' SysDlcDirectory & "\X" and then pages.s20 in that folder.
                    Dim sSubPath As String = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
                    NomeFilePages = sSubPath & "\pages.s20"
                Else
                    NomeFilePages = WorkDirectory & "\pages.s20"
                End If
                If FileEsiste(NomeFilePages) Then
                    ThreadTx = New System.Threading.Thread(AddressOf InviaProgrammaPlc)
                    ThreadTx.Start()
                End If
            Case 6
                NomeFilePagesHTML = WorkDirectory & "\Html\Obj\fsdata.s20"
                If FileEsiste(NomeFilePagesHTML) Then
                    If FlgRemote Then
                        ThreadTx = New System.Threading.Thread(AddressOf TxFileToSerialFlash)
                    Else
                        ThreadTx = New System.Threading.Thread(AddressOf InviaPagineHTML_Serial)
                    End If
                    ThreadTx.Start()
                End If
            Case 7
                Dim sSubPath As String = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
                NomeFilePages = sSubPath & "\pages.s20"
                If FileEsiste(NomeFilePages) Then
                    MyBase.Text = ResourcesLang(150) & " - " & ResourcesLang(1446)
                    lblFile.Text = ResourcesLang(1448)
                    lblNomeFile.Text = NomeFilePages
                    ThreadTx = New System.Threading.Thread(AddressOf CheckLoadedPages)
                    ThreadTx.Start()
                End If
        End Select

    End Sub


    Private Sub frmTrasmetti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing blocks until the transfer thread ends. Workers check FlgAnnulla only between
        ' steps, so a close can wait for the current step. Only a close while the transfer still
        ' runs cancels it: FlgClose means the worker has ended, and callers read FlgAnnulla after
        ' ShowDialog.
        If ThreadTx IsNot Nothing AndAlso ThreadTx.IsAlive AndAlso Not FlgClose Then FlgAnnulla = True
        If ThreadTx IsNot Nothing Then ThreadTx.Join()
    End Sub

#End Region
#Region "Comandi Form"

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        FlgAnnulla = True ' pulsante annulla.. che cancella feedback su seriale RS232
    End Sub

#End Region
#Region "Inizializzazione"

    ''' <summary>
    ''' Sends pages.s20 over RS232, one line per STX…ETX frame, with a handshake after each line.
    ''' Every exit path calls Termina, closes the reader, and sets FlgOK, Messaggio, Titolo and
    ''' FlgClose.
    ''' </summary>
    Public Sub InviaProgrammaPlc()
        Dim FileStr As StreamReader = Nothing
        Dim Counter As Byte
        Try
            LabelStato = ResourcesLang(315)
            ' The baud rate depends on the terminal name: GTS_240 uses 19200 or 38400 according to
            ' BaudRateGTS240, GTS_128 always uses 38400, and everything else uses 19200.
            If Terminale.Nome = "GTS_240" Then
                If My.Settings.BaudRateGTS240 = 0 Then
                    SettingPort(19200)
                Else
                    SettingPort(38400)
                End If
            ElseIf Terminale.Nome = "GTS_128" Then
                SettingPort(38400)
            Else
                SettingPort(19200)
            End If
            ComRS232.Open()
            ' Reads on the port time out after 1000 ms.
            ComRS232.ReadTimeout = 1000

            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            ComRS232.DiscardInBuffer()
            ' The command frame is STX, "SC", ETX (chars 2 and 3). The terminal must answer with
            ' ACK (&H6) before any page data is sent.
            sTmp = System.Convert.ToChar(2) & "SC" & System.Convert.ToChar(3)
            ComRS232.Write(sTmp)
            If Not AttesaRisposta(LOAD_LEN \ 12, &H6, sTmp, True, 315) Then
                Termina()
                Messaggio = ResourcesLang(317)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True ' termina procedura
                Exit Sub
            End If
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            ' When Opzioni(6) is set, it just waits 500 ms. Otherwise it polls once a second, up
            ' to ERASE_TIME times, for the STX ACK ETX sequence. If none arrives, the loop ends
            ' and the transfer goes on anyway.
            If Terminale.Opzioni(6) Then
                Threading.Thread.Sleep(500)
            Else
                sTmp = String.Empty
                Threading.Thread.Sleep(500)
                ComRS232.DiscardInBuffer()
                Counter = 1
                While (Counter <= ERASE_TIME)
                    ' ReadExisting is called only when bytes are waiting, so an idle second
                    ' doesn't block on the read timeout.
                    sTmp = If(ComRS232.BytesToRead > 0, ComRS232.ReadExisting(), String.Empty)
                    If sTmp.Contains(System.Convert.ToChar(2) & System.Convert.ToChar(6) & System.Convert.ToChar(3)) Then Exit While
                    LabelStato = ResourcesLang(410) & " " & Counter.ToString & " sec."
                    Threading.Thread.Sleep(1000)
                    If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                    Counter += CByte(1)
                End While
            End If
            LabelStato = ResourcesLang(321)
            ' Here ERASE_TIME is passed to Sleep, so it counts as milliseconds, while the loop
            ' above counts it as one-second polls.
            Threading.Thread.Sleep(ERASE_TIME)
            LabelStato = ResourcesLang(322)
            If File.Exists(NomeFilePages) = False Then ' file non ancora pronto
                Termina()
                Messaggio = ResourcesLang(109) & NomeFilePages & ResourcesLang(DELAY_TIME)
                Titolo = ResourcesLang(111)
                FlgOK = False
                FlgClose = True ' termina procedura
                Exit Sub
            End If
            FileStr = New StreamReader(NomeFilePages, System.Text.Encoding.UTF8)
            ValByteTX = 0
            ' Progress is measured in lines, not bytes. The file is read a second time just to
            ' count them, so a 400-line file moves ValByteTX from 0 to 400.
            ValByteTotali = File.ReadAllLines(NomeFilePages).Length
            While Not FileStr.EndOfStream
                FileLine = FileStr.ReadLine()
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                sTmp = System.Convert.ToChar(2) & FileLine & System.Convert.ToChar(3)
                ComRS232.Write(sTmp)
                ' Each line is resent as a frame and has to be answered before the next is
                ' written. A failed answer stops the transfer with the same message as a failed
                ' start command.
                If Not AttesaRisposta(LOAD_LEN \ 12, 3, sTmp, True, 322) Then
                    Termina()
                    FileStr.Close()
                    Messaggio = ResourcesLang(317)
                    Titolo = ResourcesLang(112)
                    FlgOK = False
                    FlgClose = True ' termina procedura
                    Exit Sub
                End If
                ValByteTX += 1
                ' PLC terminals get an extra 160 ms pause after every acknowledged line.
                If Terminale.Plc Then System.Threading.Thread.Sleep(160)
            End While
            FileStr.Close()

            ' Pins the progress to the full total on success.
            ValByteTX = ValByteTotali
            LabelStato = ResourcesLang(325)
            Termina()
            Messaggio = ResourcesLang(325)
            Titolo = ResourcesLang(607)
            FlgOK = True
            FlgClose = True
        Catch AEx As ApplicationException
            Termina()
            If FileStr IsNot Nothing Then FileStr.Close()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            FlgOK = False
            FlgClose = True
        Catch Ex As Exception
            Termina()
            If FileStr IsNot Nothing Then FileStr.Close()
            Messaggio = Ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        End Try
    End Sub

    ''' <summary>
    ''' Gives Load its go/no-go for a boot transfer. It resets the progress counters and returns
    ''' whether the boot file under SysDlcDirectory exists; it doesn't open the port.
    ''' </summary>
    Function AggiornaBoot() As Boolean
        ValByteTX = 0
        ValByteTotali = 0 ' non và settato altrimenti setta come billions i dati tx
        NomeFileBoot = SysDlcDirectory & Terminale.PathBoot
        Return (FileEsiste(NomeFileBoot))
    End Function

    ''' <summary>
    ''' The boot sequence runs in a fixed order at 9600 baud: BootFile, then Sincronizzazione, then
    ''' Pausa_AA, then Load_Boot, then LoadFileS20 of the boot file. Each step must succeed before
    ''' the next. A failed step stops the run with its own message, and FlgAnnulla is checked
    ''' between the steps.
    ''' </summary>
    Sub EseguiAggiornaBoot()
        Try
            SettingPort(9600)

            BootFile(Terminale.Microprocessore)

            If Not Sincronizzazione() Then
                Termina()
                Messaggio = ResourcesLang(308)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True ' termina procedura
                Exit Sub
            End If
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' annullamento trasmissione
            If Not Pausa_AA() Then
                Termina()
                Messaggio = ResourcesLang(310)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True ' termina procedura
                Exit Sub
            End If
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' annullamento trasmissione
            If Not Load_Boot() Then
                Termina()
                Messaggio = ResourcesLang(317)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True ' termina procedura
                Exit Sub
            End If
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' annullamento trasmissione
            LabelStato = ResourcesLang(311)
            Threading.Thread.Sleep(500)
            If Terminale.Micro36109 Then
                ComRS232.BaudRate = 19200 'torno a velocita' di default per AA e SYS
            End If
            ' Builds a readable port description from the current settings, for example "COM1 :
            ' 19200 , None , 8 , One". It is taken after any baud change above, so it shows the
            ' rate LoadFileS20 runs at.
            Dim AA As String() = New String() {ComRS232.PortName, " : ", ComRS232.BaudRate.ToString, " , ", ComRS232.Parity.ToString, " , ", ComRS232.DataBits.ToString, " , ", ComRS232.StopBits.ToString}
            DatiCOM = String.Concat(AA)
            If Not LoadFileS20(NomeFileBoot) Then
                Termina()
                Messaggio = ResourcesLang(313)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True ' termina procedura
                Exit Sub
            End If
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' annullamento trasmissione
            LabelStato = ResourcesLang(312)
            Termina()
            Messaggio = ResourcesLang(325)
            Titolo = ResourcesLang(305)
            FlgOK = True
            FlgClose = True ' termina procedura
        Catch AEx As ApplicationException
            Termina()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            FlgOK = False
            FlgClose = True ' termina procedura
        Catch Ex As Exception ' puo' uscire da AA
            Termina()
            Messaggio = Ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True ' termina procedura
        End Try
    End Sub
#End Region
End Class
