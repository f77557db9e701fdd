' Handles the main window's commands for options, modem, HTML pages, help and activation. Most
' option handlers copy a control's selected index or check state into My.Settings, save at once,
' and then refresh the status strip, display or icons so the window matches the stored value. The
' modem handlers branch on the text of Terminale.Modem to pick a GPRS, GSM or analogue connection
' through SerRem, and the script upload streams a file byte by byte over ComRS232 between two AT
' commands. HTML compilation writes and runs batch files under WorkDirectory\Html, and sending
' pages shares the FlgOnCompTx flag with compilation so only one of them runs at a time. Option
' Compare Text makes the = and <> string comparisons in this file ignore case, but not methods
' such as StartsWith or Contains.
Option Compare Text

Imports System.IO
Imports System.Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Dichiarazioni Costanti "

#End Region

#Region " Eventi New/Open/Save/Exit/ArrangeWindows Progetto "

#Region " Selezione Lingua CheckClick "

    ''' <summary>
    ''' The four language items share this handler, and each item's Tag holds the number stored in
    ''' LinguaPC. Convert.ToInt32 turns a missing Tag into 0, and 0 is the value the ETH-GPRS help
    ''' treats as the non-English PDF.
    ''' </summary>
    Private Sub CambioLingua_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
    tsmItaliano.Click, tsmInglese.Click, tsmPolacco.Click, tsmTedesco.Click

        ' visualizzo il flag su menu lingua
        Dim Lingua As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Every item is cleared before the sender is checked, so exactly one language shows a
        ' check mark, even if the same item is clicked twice.
        tsmItaliano.Checked = False
        tsmInglese.Checked = False
        tsmPolacco.Checked = False
        tsmTedesco.Checked = False
        Lingua.Checked = True
        ' salvo la lingua del software
        My.Settings.LinguaPC = Convert.ToInt32(Lingua.Tag)
        My.Settings.Save()

        ' The setting is saved first, so the new language is already stored when the interface
        ' text and status strip are refreshed.
        AggiornaLingua(False)
        AggiornaStatusStripMain()   ' aggiorno lo stato dei componenti in ststusstrip
    End Sub

#End Region

#Region " Opzioni toolStripComboBox CheckClick "

    Private Sub tscPortaComPc_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscPortaComPc.SelectedIndexChanged
        ' The index is stored, not the text, so the order of the combo items fixes what each
        ' stored number means. If no item is selected, -1 is saved.
        My.Settings.PortaComPC = tscPortaComPc.SelectedIndex
        My.Settings.Save()
        AggiornaStatusStripMain()   ' aggiorno lo stato dei componenti in ststusstrip
    End Sub

    Private Sub tsmSfondo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmSfondo.Click
        My.Forms.frmColoriSfondo.ShowDialog()
        ' Settings are saved after the modal dialog closes, however it was closed.
        My.Settings.Save()
    End Sub

    ''' <summary> Cambio Tastiera Visualizzata </summary>
    Private Sub tscTastiera_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscTastiera.SelectedIndexChanged
        My.Settings.Tastiera = tscTastiera.SelectedIndex
        My.Settings.Save()
        AggiornaStatusStripMain()   ' aggiorno lo stato dei componenti in ststusstrip
    End Sub

    ''' <summary> Cambio Visualizzazione Griglia </summary>
    Private Sub tscGriglia_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscGriglia.SelectedIndexChanged
        My.Settings.Griglia = tscGriglia.SelectedIndex
        My.Settings.Save()
        ' The setting is always saved, but the display is redrawn only when a Terminale object
        ' exists.
        If Not Terminale Is Nothing Then
            AggiornaDisplay()
        End If
    End Sub

    Private Sub tscIcone_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscIcone.SelectedIndexChanged
        My.Settings.Icone = tscIcone.SelectedIndex
        My.Settings.Save()
        ' The icon set is applied straight from the new index rather than read back from settings.
        AggiornaIcone(tscIcone.SelectedIndex)
        AggiornaStatusStripMain()   ' aggiorno lo stato dei componenti in ststusstrip
    End Sub

    Private Sub tscProtocolloTrasmissione_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscProtocolloTrasmissione.SelectedIndexChanged
        ' These two choices are only stored, so the status strip is not refreshed.
        My.Settings.ProtocolloTX = tscProtocolloTrasmissione.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub tscBaudRateOnline_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscBaudRateOnLine.SelectedIndexChanged
        My.Settings.BaudRateOnLine = tscBaudRateOnLine.SelectedIndex
        My.Settings.Save()
        AggiornaStatusStripMain()   ' aggiorno lo stato dei componenti in ststusstrip
    End Sub

    Private Sub tscBaudRateGTS_240_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tscBaudRateGTS_240.SelectedIndexChanged
        My.Settings.BaudRateGTS240 = tscBaudRateGTS_240.SelectedIndex
        My.Settings.Save()
    End Sub

#End Region

#Region " Opzioni-Varie toolStripMenuItem CheckClick "

    Private Sub tsmCompilazioneKS556_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCompilazioneKS556.Click
        ' Reads Checked as it stands when Click fires. Nothing here toggles it, so the menu item
        ' must change its own check state.
        My.Settings.CompilazioneKS556 = tsmCompilazioneKS556.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsmFastLoadPages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmFastLoadPages.Click
        My.Settings.FastLoadPages = tsmFastLoadPages.Checked
        ' The caption switches between resource strings 1303 (on) and 1302 (off). The leading &
        ' marks the first letter as the menu mnemonic.
        tsmFastLoadPages.Text = "&" + ResourcesLang(If(My.Settings.FastLoadPages, 1303, 1302))
        My.Settings.Save()
    End Sub

#End Region

#Region " OpzioniPagina "

    Private Sub OpzioniPagina_Click(sender As Object, e As EventArgs) Handles tsbOpzioniPagina.Click, tsmOpzioniPagina.Click
        ' Maps SelectView to 0 or 1 before the dialog opens. For example, SelectView 0 gives 0,
        ' and 1 or 2 give 1.
        ImgBackRichiesta = If(SelectView = 0, 0, 1)
        My.Forms.frmOpzioniPagina.ShowDialog()
    End Sub

#End Region

#Region " OpzioniProgetto "

    Private Sub OpzioniProgetto_Click(sender As Object, e As EventArgs) Handles tsbOpzioniProgetto.Click, tsmOpzioniProgetto.Click
        My.Forms.frmOpzioniProgetto.ShowDialog()
        ' FlgChangeMode is tested only after the modal dialog returns, so ChangeMode runs once and
        ' only when the flag is set.
        If FlgChangeMode Then
            ChangeMode()
        End If
    End Sub

#End Region

#Region " Creazione Modem "

    Private Sub tsmDebugGPRS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDebugGPRS.Click
        ' Clicks are ignored unless the loaded terminal is a PLC.
        If Terminale.Plc Then
            AggiornatsmDebugGPRS()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the GPRS debugger check into the radio buttons of both this form and frmDebug. When
    ''' it is on, the serial button is relabelled GPRS and forced on, and remote is disabled. When
    ''' it is off, the label comes back and remote is enabled only if Terminale.Opzioni(18) is set.
    ''' </summary>
    Sub AggiornatsmDebugGPRS()
        If tsmDebugGPRS.Checked Then
            tsmDebugGPRS.Text = "Debugger Modem GPRS = ON"
            rbSeriale.Text = "GPRS"
            rbSeriale.Checked = True                                      ' Debugger GPRS attivo seleziono la comunicazione seriale
            rbSeriale.Enabled = True
            rbRemoto.Enabled = False
            ' Form Debugger
            frmDebug.rbSeriale.Text = "GPRS"
            frmDebug.rbSeriale.Checked = True                             ' Debugger GPRS attivo seleziono la comunicazione seriale
            frmDebug.rbSeriale.Enabled = True
            frmDebug.rbRemoto.Enabled = False
        Else
            tsmDebugGPRS.Text = "Debugger Modem GPRS = OFF"
            rbSeriale.Text = ResourcesLang(223)
            rbSeriale.Enabled = True
            ' Without a terminal the method returns here. frmDebug keeps its old state, and the
            ' status strip is not refreshed.
            If Terminale Is Nothing Then
                Exit Sub
            End If
            If Terminale.Opzioni(18) Then
                rbRemoto.Enabled = True
            Else
                ' Serial is selected before remote is disabled, so the disabled remote button is
                ' not left as the chosen channel.
                rbSeriale.Checked = True                                  ' se Debugger remoto disabilitato seleziono la comunicazione seriale
                rbRemoto.Enabled = False
            End If
            ' Form Debugger
            frmDebug.rbSeriale.Text = ResourcesLang(223)
            frmDebug.rbSeriale.Enabled = True
            If Terminale.Opzioni(18) Then
                frmDebug.rbRemoto.Enabled = True
            Else
                frmDebug.rbSeriale.Checked = True                         ' se Debugger remoto disabilitato seleziono la comunicazione seriale
                frmDebug.rbRemoto.Enabled = False
            End If
        End If
        AggiornaStatusStripMain()
    End Sub

    Private Sub Modem(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbModem.Click, tsmModem.Click
        ' The order of the tests decides the branch. "NO MODEM" is checked before "GSM", so a
        ' model text such as "no modem gsm" (upper-cased to NO MODEM GSM) takes the GPRS/warning
        ' branch.
        If Not Terminale.Plc Then
            Exit Sub
        End If
        If Terminale.Modem.ToUpper.Contains("NO MODEM") Then
            ' With no modem fitted, a GPRS link is possible only while the GPRS debugger item is
            ' checked. Otherwise the user gets a warning and nothing is sent.
            If Not tsmDebugGPRS.Checked Then
                MessageBox.Show(ResourcesLang(489), ResourcesLang(56), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If FlgModemConnesso = True Then
                    SerRem.DisconnettiModemGPRS()
                Else
                    SerRem.ConnettiModemGPRS()
                End If
            End If
        ElseIf Terminale.Modem.ToUpper.Contains("GSM") Then
            ' FlgModemConnesso makes the same command act as a toggle, disconnecting when
            ' connected and connecting otherwise.
            If FlgModemConnesso = True Then
                SerRem.DisconnettiModemGSM()
            Else
                SerRem.ConnettiModemGSM()
            End If
            AggiornaStatusStripMain()     ' aggiorno lo stato del modem in ststusstrip
        Else
            ' The analogue branch only ever connects and has no disconnect path here.
            SerRem.ConnettiModemAnalogico()
        End If
        AggiornaStatusStripMain()         ' aggiorno lo stato in ststusstrip
    End Sub

    ''' <summary>
    ''' Uploads a script file to the modem. Steps: stop the debugger, confirm, pick the file, wait
    ''' for registration, send AT#WSCRIPT with the name and size, stream the bytes after the
    ''' &gt;&gt;&gt; prompt, wait for OK, then send AT#ESCRIPT. Each failing step closes the wait
    ''' window with its own message.
    ''' </summary>
    Private Sub tsmModemScript_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmModemScript.Click
        Dim OpenFileDialog1 As OpenFileDialog
        Dim riga As String = String.Empty
        Dim FlgModem As Integer
        Dim FlgOnOFF As Boolean
        Dim FlgCarattere As Boolean
        Dim FileReader As StreamReader = Nothing

        OpenFileDialog1 = New OpenFileDialog
        ' Remembers whether the debugger was running, so the Finally block restarts it only in
        ' that case.
        FlgCarattere = FlgStartDebug
        If FlgStartDebug Then
            SpegniDebugger(True)                                            ' non invio nulla al modem durante l'invio del file
            System.Threading.Thread.Sleep(500)
        End If
        Try
            If MessageBox.Show(ResourcesLang(1148), ResourcesLang(1155), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                OpenFileDialog1.Title = ResourcesLang(1)
                OpenFileDialog1.InitialDirectory = My.Settings.DirectoryApri
                OpenFileDialog1.Filter = ResourcesLang(1149) + " (*.py)|*.py|" + ResourcesLang(1150) + " (*.pyo)|*.pyo"
                ' FilterIndex is 1-based, so the .pyo filter is preselected.
                OpenFileDialog1.FilterIndex = 2
                OpenFileDialog1.RestoreDirectory = False
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                    My.Settings.DirectoryApri = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                    My.Settings.Save()
                    Dim FI As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName)
                    ' The file length in bytes is sent as the announced size. For example, a
                    ' 1234-byte file gives the suffix ,1234, which must match the number of bytes
                    ' the loop writes.
                    FlgModem = CInt(FI.Length)
                    FlgOnOFF = SerRem.WaitModemStartReg()
                    If Not FlgOnOFF Then
                        SerRem.CloseAndMessage(ResourcesLang(495), ResourcesLang(112), MessageBoxIcon.Exclamation)
                        ' Exit Sub inside Try still runs Finally, so the wait window is closed and
                        ' the debugger is restarted.
                        Exit Sub
                    End If
                    System.Threading.Thread.Sleep(1000)
                    ' Clears old serial input so earlier modem output cannot be taken as the >>>
                    ' prompt.
                    ComRS232.DiscardInBuffer()
                    ' Only the bare file name goes to the modem. For example, C:\dir\main.pyo
                    ' becomes "main.pyo". With no separator, LastIndexOfAny gives -1 and
                    ' Substring(0) keeps the whole name.
                    Dim Inizio As Integer = OpenFileDialog1.FileName.LastIndexOfAny({"\"c, "/"c})
                    riga = "AT#WSCRIPT=" + CChar("""") + OpenFileDialog1.FileName.Substring(Inizio + 1) + CChar("""") + "," + FlgModem.ToString + CChar(ChrW(13))
                    ' A True result is taken as the modem's >>> prompt, after which raw file data
                    ' is written.
                    FlgOnOFF = SerRem.AttesaRispostaModem(riga, ">>>", ResourcesLang(307), ALTEZZA_BAR)
                    If FlgOnOFF Then
                        frmWait.lblInfo.Text = ResourcesLang(487)
                        frmWait.Refresh()
                        System.Threading.Thread.Sleep(500)
                        frmWait.lblInfo.Text = ResourcesLang(322)
                        frmWait.Refresh()
                        ' The file is decoded with the system's default ANSI encoding, and Asc
                        ' turns each character back into one byte for the port.
                        FileReader = New StreamReader(OpenFileDialog1.FileName, Encoding.Default)
                        Dim finito As Integer
                        Dim letti As Integer
                        Dim codice(0) As Byte
                        Dim carattere(0) As Char
                        finito = 0
                        ' Sends one byte per pass, with the progress counter redrawn and at least
                        ' a 1 ms pause each time. For example, a 10,000-byte file takes ten
                        ' seconds or more.
                        Do While Not FileReader.EndOfStream
                            letti = FileReader.Read(carattere, 0, 1)
                            codice(0) = CByte(Asc(carattere(0)))
                            finito = finito + 1
                            frmWait.lblInfo.Text = ResourcesLang(322) + " " + finito.ToString  ' visualizzo il numero degli ottetti scaricati 
                            frmWait.Refresh()
                            System.Threading.Thread.Sleep(1)
                            ComRS232.Write(codice, 0, 1)
                        Loop
                        FileReader.Close()
                        ' The empty command means nothing is sent. The call only listens for the
                        ' OK that ends the data transfer.
                        FlgOnOFF = SerRem.AttesaRispostaModem(String.Empty, "OK", ResourcesLang(322), SMALL_DISTANCE)
                        If FlgOnOFF Then
                            System.Threading.Thread.Sleep(1000)
                            ComRS232.DiscardInBuffer()
                            ' A second command carries the same bare file name once the modem has
                            ' acknowledged the data.
                            riga = "AT#ESCRIPT=" + CChar("""") + OpenFileDialog1.FileName.Substring(Inizio + 1) + CChar("""") + CChar(ChrW(13))
                            FlgOnOFF = SerRem.AttesaRispostaModem(riga, "OK", ResourcesLang(323), SMALL_DISTANCE)
                            If FlgOnOFF Then
                                SerRem.CloseAndMessage(ResourcesLang(325), ResourcesLang(1155), MessageBoxIcon.Asterisk)    ' errore avviso su chiusura finestra
                            Else
                                SerRem.CloseAndMessage(ResourcesLang(399), ResourcesLang(1155), MessageBoxIcon.Exclamation) ' errore Scrittura su FLASH non avvenuta
                            End If
                        Else
                            SerRem.CloseAndMessage(ResourcesLang(1151), ResourcesLang(1155), MessageBoxIcon.Exclamation)
                        End If
                    Else
                        SerRem.CloseAndMessage(ResourcesLang(495), ResourcesLang(112), MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The reader may already be closed after the loop. Closing a StreamReader again has no
            ' effect, so this covers early exits and exceptions.
            If FileReader IsNot Nothing Then FileReader.Close()
            frmTrasmetti.Termina()
            If frmWait.Visible Then frmWait.Close()
            If FlgCarattere Then AccendiDebugger()
        End Try
    End Sub

    Private Sub tsmConfigModem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmConfigModem.Click
        My.Forms.frmConfigModem.ShowDialog()
    End Sub

    Private Sub tsmDocModem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmDocModem.Click
        Dim FileHelp As String
        ' The document path is fixed under WorkDirectory\PDF. Any error from opening it is shown
        ' in a message box, not thrown.
        FileHelp = WorkDirectory + "\PDF\Telit_GT864-QUAD_PY_Product_Description_r4.pdf"
        Try
            Help.ShowHelp(Me, FileHelp, HelpNavigator.AssociateIndex)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Creazione Pagine Html "

    Private Sub tsmCreaPagineHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCreaPagineHTML.Click
        My.Forms.frmNumTabHTML.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the HTML pages into firmware files. Go.bat runs the generator that writes fsdata.c,
    ''' then fsdata.c is rewritten with a self-contained header, and then Go_HTML.bat compiles,
    ''' assembles, links and converts it. Each batch file runs to completion before the next step.
    ''' </summary>
    Private Sub tsmCompilaPagineHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCompilaPagineHTML.Click
        Dim FileReader As StreamReader = Nothing

        ' While FlgOnCompTx is set, InviaPagineHTML refuses to send. The flag is cleared after the
        ' Try, which is also reached after an error because Catch handles every exception.
        FlgOnCompTx = True                      ' invio se compilazione in attesa di terminare
        Try
            Dim Path As String = WorkDirectory + "\Html"
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(880)   ' messaggio di attesa
            frmWait.Refresh()
            frmWait.BringToFront()

            ' The batch files change folder with cd, which does not change drive, so the current
            ' drive is first set to WorkDirectory's drive letter.
            ChDrive(Path.Substring(0, 1))  ' set drive
            If Not File.Exists(Path + "\Go.bat") Then
                Dim fi As FileStream = IO.File.Create(Path + "\Go.bat")
                fi.Close()
            End If
            ' FileWriter is a form field rather than a local, and Finally closes it if a step
            ' fails. A new StreamWriter overwrites the file, so the batch always holds exactly
            ' these three lines.
            FileWriter = New StreamWriter(Path + "\Go.bat")
            FileWriter.WriteLine("cd " + Path)
            FileWriter.WriteLine("makefsdata")
            FileWriter.WriteLine("exit")
            FileWriter.Close()

            ' Wait=True blocks until the batch ends, and the batch's final exit closes its console
            ' window.
            Shell(Path + "\Go.bat", AppWinStyle.NormalFocus, True)
            System.Threading.Thread.Sleep(1000)

            ' If the generator produced no fsdata.c, an empty one is created, so the rewrite still
            ' runs and leaves only the header.
            If Not File.Exists(Path + "\fsdata.c") Then
                Dim fi As FileStream = IO.File.Create(Path + "\fsdata.c")
                fi.Close()
            End If
            Dim Riga As String = String.Empty
            ' tmp.c starts with the typedefs, the fsdata_file struct and a NULL define, which
            ' stand in for the #include lines dropped below, so fsdata.c compiles without include
            ' paths.
            FileWriter = New StreamWriter(Path + "\tmp.c")
            FileWriter.WriteLine("typedef unsigned   char    u8_t ;")
            FileWriter.WriteLine("typedef unsigned   short   u16_t ;")
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("struct fsdata_file {")
            FileWriter.WriteLine("  const struct fsdata_file *next;")
            FileWriter.WriteLine("  const unsigned char *name;")
            FileWriter.WriteLine("  const unsigned char *data;")
            FileWriter.WriteLine("  int len;")
            FileWriter.WriteLine("  u8_t http_header_included;")
            FileWriter.WriteLine("#if HTTPD_PRECALCULATED_CHECKSUM")
            FileWriter.WriteLine("  u16_t chksum_count;")
            FileWriter.WriteLine("  const struct fsdata_chksum *chksum;")
            FileWriter.WriteLine("#endif /* HTTPD_PRECALCULATED_CHECKSUM */")
            FileWriter.WriteLine("};")
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("#define NULL" + vbTab + "0")
            FileWriter.WriteLine(String.Empty)

            FileReader = New StreamReader(Path + "\fsdata.c", Encoding.Default)
            Do While Not FileReader.EndOfStream
                Riga = FileReader.ReadLine
                ' StartsWith is case-sensitive and ignores Option Compare Text. An include line
                ' with leading spaces is kept.
                If Not Riga.StartsWith("#include") Then
                    FileWriter.WriteLine(Riga)
                End If
            Loop
            FileReader.Close()
            If FileWriter IsNot Nothing Then
                FileWriter.Close()
            End If
            FileWriter = Nothing
            ' The original fsdata.c is replaced by the rebuilt tmp.c, and tmp.c is left in the
            ' folder.
            If File.Exists(Path + "\fsdata.c") Then
                File.Delete(Path + "\fsdata.c")
            End If
            If File.Exists(Path + "\tmp.c") Then
                File.Copy(Path + "\tmp.c", Path + "\fsdata.c", True)
            End If

            If Not File.Exists(Path + "\Go_HTML.bat") Then
                Dim fi As FileStream = IO.File.Create(Path + "\Go_HTML.bat")
                fi.Close()
            End If
            FileWriter = New StreamWriter(Path + "\Go_HTML.bat")
            FileWriter.WriteLine("cd " + Path)
            FileWriter.WriteLine(String.Empty)
            ' compilo le pagine html
            FileWriter.WriteLine("stm32\cc1 -mthumb -quiet -mcpu=cortex-m3 -fno-builtin -o obj\fsdata.asm fsdata.c")
            FileWriter.WriteLine("stm32\as " + "-mthumb -mcpu=cortex-m3 -o obj\fsdata.obj obj\fsdata.asm")
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("stm32\ld " + "-o obj\fsdata.elf -T obj\fsdata.lnk -Map=obj\fsdata.map")
            FileWriter.WriteLine("elf2mot obj\fsdata.elf")
            FileWriter.WriteLine(String.Empty)
            ' Only the exit code of the last command is tested. When it is 1 or higher, the
            ' console pauses so its output can be read.
            FileWriter.WriteLine("if errorlevel 1 pause")
            FileWriter.WriteLine("exit")
            FileWriter.Close()

            Shell(Path + "\Go_HTML.bat", AppWinStyle.NormalFocus, True)
            System.Threading.Thread.Sleep(1000)
            ' MsgCompila and TitCompila are form fields that hold the outcome text for both
            ' success and error. The success text is shown once the batch returns.
            MsgCompila = ResourcesLang(485)
            TitCompila = ResourcesLang(1206)
            MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(427)
            MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If FileReader IsNot Nothing Then
                FileReader.Close()
            End If
            FileReader = Nothing
            If FileWriter IsNot Nothing Then
                FileWriter.Close()
            End If
            FileWriter = Nothing
            frmWait.Close()
        End Try
        FlgOnCompTx = False      ' invio se compilazione terminata
    End Sub

#Region " Sub Invio Pagine Html "

    Private Sub tsmTxPagineHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTxPagineHTML.Click
        ' Pages only: phase 0 tells the transfer that no application precedes them.
        FlgRemote = My.Settings.SerRem     ' Invio su seriale
        FaseTxAppliHTML = 0                ' inviio solo Pagine
        InviaPagineHTML()
    End Sub

    Private Sub tsmTxAppliPagHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTxAppliPagHTML.Click
        FlgRemote = My.Settings.SerRem     ' Invio su seriale
        ' Phase 1 asks InviaApplicazione to send the application first. Pages follow only if that
        ' transfer leaves the phase at 2, and the phase is reset to 0 in every case.
        FaseTxAppliHTML = 1                ' query per inviio Applicazione e Pagine
        InviaApplicazione()
        If FaseTxAppliHTML = 2 Then
            ' FlgRemote is read again from settings, so the pages use the stored channel whatever
            ' the application transfer left in it.
            FlgRemote = My.Settings.SerRem   ' Invio su seriale
            InviaPagineHTML()
        End If
        FaseTxAppliHTML = 0
    End Sub

    ''' <summary>
    ''' Sends the compiled pages through the modal frmTrasmetti dialog. The send is refused while a
    ''' compilation or another send holds FlgOnCompTx. The debugger is paused around the transfer,
    ''' and Finally clears the shared flags whether the dialog succeeds or throws.
    ''' </summary>
    Private Sub InviaPagineHTML()
        Dim FlgDebugger As Boolean
        If FlgOnCompTx Then      ' invio solo se compilazione terminata
            ' When refused, FlgRemote is still cleared, so the caller's channel choice does not
            ' linger.
            FlgRemote = False
            Exit Sub
        End If
        FlgOnCompTx = True       ' invio se compilazione in attesa di terminare
        FlgDebugger = FlgStartDebug
        If FlgStartDebug Then
            SpegniDebugger(True) ' non invio nulla al modem durante l'invio del file
            System.Threading.Thread.Sleep(1000)
        End If
        Try
            ChiudiFormSempreInPrimoPiano()
            ' FlgTxPages, FlgTxPLC and FlgTx (set to 6) are assigned before frmTrasmetti opens.
            FlgTxPages = True
            FlgTxPLC = True
            FlgTx = 6
            My.Forms.frmTrasmetti.ShowDialog()
        Catch ex As Exception
            frmWait.Close()
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Finally
            If FlgDebugger Then AccendiDebugger()
            FlgOnCompTx = False      ' invio se compilazione terminata
            FlgRemote = False
        End Try
    End Sub

#End Region

#End Region

#Region " Editor Immagini "

    Private Sub tsmImpostaEditorImmagini_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmImpostaEditorImmagini.Click
        My.Forms.frmImpostaEditor.ShowDialog()
    End Sub

    Private Sub ApriEditorImmagini_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmApriEditorImmagini.Click
        ApriEditorImmagini()
    End Sub

#End Region

#Region " Help "
#Region " Help-EventClick "

    Private Sub tsmHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmHelp.Click
        Try
            ' Opens the main help file at its index. A missing file or viewer error is shown in a
            ' message box.
            Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Index)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " Help - ETH-GPRS "

    Private Sub tsmHelp_ETH_GPRS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmHelp_ETH_GPRS.Click
        Dim NomeFilePdf As String = String.Empty

        ' Only LinguaPC 0 opens the base PDF. Any other value, for example 2, opens the _ENG
        ' version.
        If My.Settings.LinguaPC = 0 Then
            NomeFilePdf = WorkDirectory + "\PDF\LP_Help_Ethernet_GPRS.pdf"
        Else
            NomeFilePdf = WorkDirectory + "\PDF\LP_Help_Ethernet_GPRS_ENG.pdf"
        End If
        Try
            Help.ShowHelp(Me, NomeFilePdf, HelpNavigator.AssociateIndex)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

#Region " Sub Visualizza Tabella Cirillico "

    Private Sub tsmTabellaCirillico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTabellaCirillico.Click
        My.Forms.frmTabellaCirillico.ShowDialog()

    End Sub

#End Region

#Region " Sub Visualizza Tabella Colori "

    Private Sub tsmTabellaColori_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTabellaColori.Click
        My.Forms.frmTabellaColori.ShowDialog()
    End Sub

#End Region

#Region " Sub Visualizza Converti Valori RGB in Codice Esadecimale "

    Private Sub tsmConvertiColore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmConvertiColore.Click
        My.Forms.frmRGB.ShowDialog()
    End Sub

#End Region

#Region " Sub Informazioni "

    Private Sub tsmInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmInfo.Click
        My.Forms.frmInfo.ShowDialog()
    End Sub
#End Region

#Region " Activation Code "

    ''' <summary>
    ''' The password is saved only when frmActivationCode leaves FlgOK set. If UserID differs from
    ''' Sel_Elenco, the user must confirm first and frmSceltaIniziale opens afterwards. Answering No
    ''' saves nothing.
    ''' </summary>
    Private Sub tsmActivationCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmActivationCode.Click

        frmActivationCode.ShowDialog()
        If FlgOK Then
            ' If both values are strings, Option Compare Text makes this comparison ignore case.
            If My.Settings.UserID <> Sel_Elenco Then
                If MessageBox.Show(ResourcesLang(714), ResourcesLang(708), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    frmActivationCode.SalvaPassword()
                    frmSceltaIniziale.ShowDialog()
                End If
            Else
                frmActivationCode.SalvaPassword()
            End If
        End If
    End Sub

#End Region
#End Region
#End Region

End Class
