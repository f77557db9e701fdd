Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma

''' <summary>Jobs F and J: project options, PLC resources, Ethernet set-up, preferences and help tools.</summary>
Public Class Opzioni

    ' ---- helpers (run in the child) ----

    ''' <summary>Programma marks a modal window once seen; a default form instance shown again keeps that mark, so it is
    ''' cleared before the next menu click.</summary>
    Private Shared Sub Sciogli()
        ' Reads the public fields of My.Forms rather than its properties. It therefore only sees
        ' default form instances that already exist, and a field that holds Nothing fails the
        ' TryCast and is skipped.
        Dim Fs = LogicPaint.My.MyProject.Forms
        For Each C As FieldInfo In Fs.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
            Dim Fm = TryCast(C.GetValue(Fs), Form)
            ' Is compares references, so a match needs the Tag to hold the same string instance as
            ' the interned "visto" literal. A form still visible keeps its mark, so a window that
            ' is open now is not taken for a new one.
            If Fm IsNot Nothing AndAlso Not Fm.Visible AndAlso Fm.Tag Is "visto" Then Fm.Tag = Nothing
        Next
    End Sub

    ''' <summary>Clicks a menu item of the main window as the user does.</summary>
    Private Shared Sub Menu(Voce As ToolStripItem)
        ' The mark is cleared first, so a dialog that is a default instance already answered by an
        ' earlier click is answered again when this click shows it.
        Sciogli()
        Voce.PerformClick()
    End Sub

    ''' <summary>Answers the first window of type T that opens with Azione.</summary>
    Private Shared Sub Rispondi(Of T As Form)(Azione As Action(Of T))
        ' Each handler goes to the front of Programma.Gestori, so the latest one is tried before
        ' older ones. The handler is never removed, so it answers every later window of type T as
        ' well. ScenarioRisorse relies on this when frmParametroFB opens twice.
        Programma.Gestori.Insert(0, Function(F)
                                        ' Returning False leaves the window to the next handler.
                                        ' Before Lavoro has started, no handler made here touches
                                        ' any window.
                                        If Not TypeOf F Is T OrElse Not Lavorando Then Return False
                                        Azione(DirectCast(F, T))
                                        Return True
                                    End Function)
    End Sub

    ''' <summary>
    ''' Set by Progetto when Lavoro starts and never set back in the code shown. Once a scenario's
    ''' work has begun, its Rispondi handlers act from then on.
    ''' </summary>
    Private Shared Lavorando As Boolean

    ''' <summary>
    ''' A short name for the main window's default instance, used in every scenario to reach its
    ''' menus and tool strips.
    ''' </summary>
    Private Shared ReadOnly Property M As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    ''' <summary>Makes a new project for Terminale and runs Lavoro once it is open.</summary>
    Private Shared Sub Progetto(Terminale As String, Lavoro As Action)
        ' The project is created first. Lavoro only runs later, once Programma finds the project
        ' open.
        Programma.NuovoProgetto(Terminale)
        Programma.Lavoro = Sub()
                               ' Set before the scenario's own steps, so the windows those steps
                               ' open are answered by the handlers it registered.
                               Lavorando = True
                               Lavoro()
                           End Sub
    End Sub

    ''' <summary>Saves the project with SalvaProgetto into a new file and opens it again with ApriProgettoEsistente.</summary>
    Private Shared Sub SalvaERiapri()
        ' A Guid in the name gives each run its own file, so parallel or repeated runs never share
        ' one.
        Dim Nome As String = Path.Combine(Path.GetTempPath(), "lp_opz_" & Guid.NewGuid().ToString("N") & ".lpk")
        ' An empty file is made first, so the path exists when SalvaProgetto writes the project
        ' into it.
        File.WriteAllText(Nome, String.Empty)
        SalvaProgetto(Nome, False, False)
        ' The in-memory Terminale is dropped before reopening. Every value read afterwards must
        ' then have come back from the file, not from what was left in memory.
        Terminale = Nothing
        ApriProgettoEsistente(Nome, False)
        ' By now the project has been loaded into memory, so the file is no longer needed.
        File.Delete(Nome)
    End Sub

    ' ---- 37. Project options ----

    ''' <summary>General and serial settings entered in the project options are kept in the project file.</summary>
    <Fact>
    Public Sub OpzioniProgettoRestanoNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioOpzioni)
        ' Four values in Leggi's order: description, NumKey, ComDelay and the Com1 baud rate. They
        ' are read once after OK and once after reopening.
        Assert.Equal("Linea 3|True|25|38400", R("dopo OK"))
        Assert.Equal("Linea 3|True|25|38400", R("riaperto"))
        ' The second opening types "Altro" and clears NumKey, then cancels. The values from the
        ' first OK must survive.
        Assert.Equal("Linea 3|True", R("annullato"))
    End Sub

    Public Shared Sub ScenarioOpzioni()
        ' SerialiSet(1) is the entry that cmbBaudRateCom1 fills, as the expected 38400 shows.
        Dim Leggi = Function() Terminale.Descrizione & "|" & Terminale.NumKey & "|" & Terminale.ComDelay & "|" & Terminale.SerialiSet(1).Baud
        Progetto("GTS_240", Sub()
                                ' One handler answers both openings of the options window: the
                                ' first time it enters values and presses OK, the second time it
                                ' changes them and presses Cancel.
                                Dim Prima As Boolean = True
                                Rispondi(Of LogicPaint.frmOpzioniProgetto)(Sub(F)
                                                                               If Prima Then
                                                                                   F.txtDescrizioneProgetto.Text = "Linea 3"
                                                                                   F.chkNumkey.Checked = True
                                                                                   F.txtComDelay.Text = "25"
                                                                                   F.CheckButtonSeriali.Checked = True
                                                                                   F.cmbBaudRateCom1.Text = "38400"
                                                                                   F.btnOK.PerformClick()
                                                                               Else
                                                                                   F.txtDescrizioneProgetto.Text = "Altro"
                                                                                   F.chkNumkey.Checked = False
                                                                                   F.btnAnnulla.PerformClick()
                                                                               End If
                                                                               ' Cleared after either branch, so every opening
                                                                               ' after the first goes the Cancel way.
                                                                               Prima = False
                                                                           End Sub)
                                ' The dialog is modal and is answered by the handler while it is
                                ' shown. By the time Menu returns it is closed, and Leggi sees the
                                ' outcome.
                                Menu(M.tsmOpzioniProgetto)
                                Programma.Ris("dopo OK", Leggi())
                                SalvaERiapri()
                                Programma.Ris("riaperto", Leggi())
                                Menu(M.tsmOpzioniProgetto)
                                Programma.Ris("annullato", Terminale.Descrizione & "|" & Terminale.NumKey)
                            End Sub)
    End Sub

    ''' <summary>Expansions (frmConfiguraEspansioni) and FIFO parameters (frmFIFO) chosen from the options are kept.</summary>
    <Fact>
    Public Sub EspansioniEFifoRestanoNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioEspansioni)
        ' Six values: the expansion count, the type and analog data of expansion 1, its enable
        ' flag, the display flag and the first FIFO size. All are read after saving and reopening.
        Assert.Equal("2|SEM 4424R|1200|True|True|64", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioEspansioni()
        Progetto("KS_667", Sub()
                               Rispondi(Of LogicPaint.frmOpzioniProgetto)(Sub(F)
                                                                              ' Selecting index 2 gives two expansions, as the
                                                                              ' expected Espansioni.Count of 2 shows.
                                                                              F.cmbNumEspansioni.SelectedIndex = 2
                                                                              ' F7 and then F6 are pressed while the options
                                                                              ' window is open. They open frmConfiguraEspansioni
                                                                              ' and frmFIFO, which the handlers below answer
                                                                              ' before OK is pressed here.
                                                                              Programma.Premi(F, Keys.F7)
                                                                              Programma.Premi(F, Keys.F6)
                                                                              F.btnOK.PerformClick()
                                                                          End Sub)
                               Rispondi(Of LogicPaint.frmConfiguraEspansioni)(Sub(F)
                                                                                  ' A DataGridView indexer takes the column first,
                                                                                  ' then the row. Row 1 is the row that ends up in
                                                                                  ' Espansioni(1): column 1 holds its type and column
                                                                                  ' 4 its analog data.
                                                                                  F.dgvConfigEspansioni(1, 1).Value = "SEM 4424R"
                                                                                  F.dgvConfigEspansioni(4, 1).Value = "1200"
                                                                                  F.chkDisplay.Checked = True
                                                                                  F.btnOK.PerformClick()
                                                                              End Sub)
                               Rispondi(Of LogicPaint.frmFIFO)(Sub(F)
                                                                   F.txtDimFIFO_0.Text = "64"
                                                                   F.btnOK.PerformClick()
                                                               End Sub)
                               ' All three handlers are registered before this click, because the
                               ' nested windows open while the options window is still being
                               ' answered.
                               Menu(M.tsmOpzioniProgetto)
                               SalvaERiapri()
                               Programma.Ris("riaperto", Espansioni.Count & "|" & Espansioni(1).TypeExpa & "|" & Espansioni(1).DataAnalog & "|" & Espansioni(1).EnaExpa & "|" & Terminale.FlgDisplay & "|" & Terminale.FIFO_Size(0))
                           End Sub)
    End Sub

    ' ---- 38. PLC resources ----

    ''' <summary>Encoder and PID channels, the RTC/week-program switches and the serial input set-up are
    ''' kept in the project.</summary>
    <Fact>
    Public Sub RisorsePlcRestanoNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioRisorse)
        ' The first assert shows that saving loses nothing. The second pins the exact values, so
        ' that a round trip of wrong values cannot pass.
        Assert.Equal(R("dopo"), R("riaperto"))
        Assert.Equal("True|False|True|True|True|True|0080|DATA_10|DATA_11", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioRisorse()
        ' Reads, in order, channel 1's encoder flags, PID channel 0's flags, the RTC and
        ' week-program switches, the serial-input configuration, and the two parameter fields of
        ' encoder channel 1.
        Dim Leggi = Function() Encoders(1).EnaChEnco & "|" & Encoders(1).MonoBidi & "|" & CanaliPID(0).EnaChPid & "|" & CanaliPID(0).RegTemp & "|" &
                        Terminale.Ena_RTC & "|" & Terminale.Ena_WeekProgs & "|" & Terminale.ConfigSerialInp & "|" & Encoders(1).Field(0) & "|" & Encoders(1).Field(1)
        ' Counts up across the two frmParametroFB openings: the address gets 10 and the preset
        ' gets 11. This gives the expected DATA_10 and DATA_11 in Field(0) and Field(1).
        Dim Dato As Integer = 10
        ' The RTC and week-program switches are on terminals whose ladder is compiled (GTS_240).
        Progetto("GTS_240", Sub()
                               Rispondi(Of LogicPaint.frmEncoders)(Sub(F)
                                                                       F.chkAttiva_Ch1.Checked = True
                                                                       F.chkEnco_Ch1.Checked = True
                                                                       F.rbBidi.Checked = True
                                                                       ' The parameter dialog shown twice: the address, then the preset of the channel shown (1).
                                                                       For Each B In {F.btnModificaAddress, F.btnModificaPreset}
                                                                           ' The same frmParametroFB instance is shown twice.
                                                                           ' Clearing its mark before each click lets the
                                                                           ' second showing be answered like the first.
                                                                           Sciogli()
                                                                           B.PerformClick()
                                                                       Next
                                                                       F.btnOK.PerformClick()
                                                                   End Sub)
                               Rispondi(Of LogicPaint.frmRegolatorePID)(Sub(F)
                                                                            F.chkAttiva_Ch0.Checked = True
                                                                            F.chkRegTemp.Checked = True
                                                                            F.btnOK.PerformClick()
                                                                        End Sub)
                               Rispondi(Of LogicPaint.frmParametroFB)(Sub(F)
                                                                          F.txtIndirizzo_0.Text = Dato.ToString()
                                                                          Dato += 1
                                                                          F.btnOK.PerformClick()
                                                                      End Sub)
                               Rispondi(Of LogicPaint.frmInputCfg)(Sub(F)
                                                                       F.cmbInpSerSincroni.SelectedIndex = 0
                                                                       F.cmbInpSerAsincroni.SelectedIndex = 1
                                                                       F.cmbIngresso_1.SelectedIndex = 3
                                                                       F.btnOK.PerformClick()
                                                                   End Sub)
                               ' The five menus are clicked one after another, each dialog closing
                               ' before the next. tsmRTC and tsmEnaWeekProgs open no window that
                               ' is answered here, yet the expected True|True shows both switches
                               ' turned on.
                               Menu(M.tsmEncoders)
                               Menu(M.tsmRegolatorePID)
                               Menu(M.tsmRTC)
                               Menu(M.tsmEnaWeekProgs)
                               Menu(M.tsmConfigSerInp)
                               Programma.Ris("dopo", Leggi())
                               SalvaERiapri()
                               Programma.Ris("riaperto", Leggi())
                           End Sub)
    End Sub

    ''' <summary>Rules the settings rest on: Cancel in a resource window keeps the project data, a log that stops before
    ''' it starts is refused, a delay in the options is held to its range, and the Ethernet and log menus are open
    ''' only on terminals that have them.</summary>
    <Fact>
    Public Sub RegoleDelleImpostazioni()
        ' Each scenario runs in its own Programma.Esegui call, so the GTS_240 and KS_667 projects
        ' never share state.
        Dim R = Programma.Esegui(AddressOf ScenarioRegoleGts)
        Assert.Equal("False|False|False", R("menu"))
        Assert.Equal("False", R("encoder annullato"))
        ' 999 typed as the delay comes back as 255, and an emptied start-page time comes back as
        ' 0.
        Assert.Equal("255|0", R("ritardo"))
        R = Programma.Esegui(AddressOf ScenarioRegoleKs)
        Assert.Equal("True|True|True", R("menu"))
        Assert.Equal("0|0", R("log"))
        Assert.Contains("Log n^ 1", R("titoli"))
    End Sub

    Public Shared Sub ScenarioRegoleGts()
        Progetto("GTS_240", Sub()
                                ' The menu states are read before anything else, straight after
                                ' the project opens, so they reflect only the terminal chosen.
                                Programma.Ris("menu", M.tsmGestioneLog.Enabled & "|" & M.tsmConfigurazioneEth.Enabled & "|" & M.tsmConfigProtEth.Enabled)
                                Rispondi(Of LogicPaint.frmEncoders)(Sub(F)
                                                                        F.chkAttiva_Ch0.Checked = True
                                                                        ' Channel 0 is checked and then cancelled.
                                                                        ' Encoders(0).EnaChEnco must stay False, as read
                                                                        ' right after.
                                                                        F.btnAnnulla.PerformClick()
                                                                    End Sub)
                                Menu(M.tsmEncoders)
                                Programma.Ris("encoder annullato", Encoders(0).EnaChEnco)
                                Rispondi(Of LogicPaint.frmOpzioniProgetto)(Sub(F)
                                                                               F.txtComDelay.Text = "999"
                                                                               F.txtTimePaginaIniziale.Text = String.Empty
                                                                               F.btnOK.PerformClick()
                                                                           End Sub)
                                Menu(M.tsmOpzioniProgetto)
                                ' Read after OK, so these are the values the options window stored
                                ' once it had held them to range.
                                Programma.Ris("ritardo", Terminale.ComDelay & "|" & Terminale.TimePaginaIniz)
                            End Sub)
    End Sub

    Public Shared Sub ScenarioRegoleKs()
        Progetto("KS_667", Sub()
                               ' Same three menus as in the GTS scenario; on this terminal all
                               ' three are expected to be enabled.
                               Programma.Ris("menu", M.tsmGestioneLog.Enabled & "|" & M.tsmConfigurazioneEth.Enabled & "|" & M.tsmConfigProtEth.Enabled)
                               Rispondi(Of LogicPaint.frmLog)(Sub(F)
                                                                  ' A start of 9 after a stop of 3 is refused on OK.
                                                                  ' The window is still up when Visible is read, and
                                                                  ' Cancel then closes it, so Logs(0) keeps 0|0.
                                                                  F.txtValLogStart.Text = "9"
                                                                  F.txtValLogStop.Text = "3"
                                                                  F.btnOK.PerformClick()
                                                                  Programma.Ris("aperto", F.Visible)
                                                                  F.btnAnnulla.PerformClick()
                                                              End Sub)
                               ' This handler is inserted after the frmLog handler, so it stands
                               ' ahead of it in the list and sees each window first. It records
                               ' any title holding "Log n^" and returns False, so the window is
                               ' still answered further down.
                               Programma.Gestori.Insert(0, Function(F)
                                                               If F.Text.Contains("Log n^") Then Programma.Ris("titoli", F.Text)
                                                               Return False
                                                           End Function)
                               Menu(M.tsmGestioneLog)
                               Programma.Ris("log", Logs(0).Log_Start & "|" & Logs(0).Log_Stop)
                           End Sub)
    End Sub

    ' ---- 39. Ethernet e-mail / FTP ----

    ''' <summary>The e-mail and FTP set-up of frmConfigEth (with the FTP server typed in frmIP_Address) is kept in the project.</summary>
    <Fact>
    Public Sub ConfigEthRestaNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioConfigEth)
        ' Index 1 of the server and account arrays holds what was typed. The recipient and subject
        ' are read from message 0, and the text from message 2.
        Assert.Equal("10.0.0.5|2121|True|utente|plc@example.com|a@example.com|Allarme|SEND LOG", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioConfigEth()
        Progetto("KS_667", Sub()
                               Rispondi(Of LogicPaint.frmConfigEth)(Sub(F)
                                                                        F.chkSMTPAuthenticationRequired.Checked = True
                                                                        F.txtSMTP_Username.Text = "utente"
                                                                        F.txtFromEmail.Text = "plc@example.com"
                                                                        ' The recipient and subject are typed before
                                                                        ' cmbNumMsg changes, so they land on the message
                                                                        ' shown first. Only rbLog, set after the switch to
                                                                        ' index 2, applies to message 2. This order gives
                                                                        ' the expected "SEND LOG" in Msg_Mail_Text(2).
                                                                        F.txtToEmail.Text = "a@example.com"
                                                                        F.txtSubject.Text = "Allarme"
                                                                        F.cmbNumMsg.SelectedIndex = 2
                                                                        F.rbLog.Checked = True
                                                                        ' Opens frmIP_Address while this window is still
                                                                        ' being answered. Its handler is registered below
                                                                        ' but still before the menu click, and it enters
                                                                        ' 10.0.0.5.
                                                                        F.btnModifica_IP.PerformClick()
                                                                        F.txtFTP_Port.Text = "2121"
                                                                        F.btnOK.PerformClick()
                                                                    End Sub)
                               Rispondi(Of LogicPaint.frmIP_Address)(Sub(F)
                                                                         F.txtIPAddr0.Text = "10" : F.txtIPAddr1.Text = "0" : F.txtIPAddr2.Text = "0" : F.txtIPAddr3.Text = "5"
                                                                         F.btnOK.PerformClick()
                                                                     End Sub)
                               Menu(M.tsmConfigurazioneEth)
                               SalvaERiapri()
                               Programma.Ris("riaperto", FTP_Server(1) & "|" & FTP_Port & "|" & SMTP_Authentication(1) & "|" & SMTP_Username(1) & "|" & FROM_Email_Addr(1) & "|" &
                                                         Msg_Mail_To(0) & "|" & Msg_Mail_Subject(0) & "|" & Msg_Mail_Text(2))
                           End Sub)
    End Sub

    ' ---- 40. Ethernet protocol slots ----

    ''' <summary>TCP client, MQTT and UDP client settings made through frmConfigProtocolli are kept in the project; nothing
    ''' connects.</summary>
    <Fact>
    Public Sub ProtocolliEthRestanoNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioProtocolli)
        Assert.Equal(R("dopo"), R("riaperto"))
        ' Fourteen values: the TCP client address, port, slot count, first slot name and Var_Id;
        ' the MQTT address, port, client name, JSON list count and first name; and the UDP
        ' address, port, data address and configuration.
        Assert.Equal("127.0.0.1|5020|1|SLOT_000|7|127.0.0.1|1883|lp1|1|SLOT_000|127.0.0.1|9999|100|1", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioProtocolli()
        Dim Leggi = Function() TCP_Client_IP & "|" & TCP_Client_Port & "|" & TCP_Client_Slots.Count & "|" & TCP_Client_Slots(0).Nome & "|" & TCP_Client_Slots(0).Var_Id & "|" &
                                MQTT_IP & "|" & MQTT_Port & "|" & MQTT_Client & "|" & MQTT_List_JSON.Count & "|" & MQTT_List_JSON(0).Nome & "|" &
                                UDP_Client_IP & "|" & UDP_Client_Port & "|" & UDP_Client_Data_Addr & "|" & UDP_Client_Config
        ' One address routine is shared, because the same frmIP_Address is opened from each of the
        ' three protocol windows.
        Dim Indirizzo As Action(Of LogicPaint.frmIP_Address) = Sub(F)
                                                                   F.txtIPAddr0.Text = "127" : F.txtIPAddr1.Text = "0" : F.txtIPAddr2.Text = "0" : F.txtIPAddr3.Text = "1"
                                                                   F.btnOK.PerformClick()
                                                               End Sub
        Progetto("KS_667", Sub()
                               ' The ports are handed out in the order the windows ask for them:
                               ' TCP first (5020), then MQTT (1883), then UDP (9999). This follows
                               ' the F7, F8, F9 order below.
                               Dim Porte As New Queue(Of String)({"5020", "1883", "9999"})
                               Programma.Gestori.Insert(0, Function(F)
                                                               If F.GetType() Is GetType(Form) AndAlso F.AcceptButton IsNot Nothing Then ' InputBox
                                                                   ' Confirms a plain Form with an AcceptButton by
                                                                   ' pressing that button, so whatever it shows is
                                                                   ' accepted as it stands.
                                                                   F.AcceptButton.PerformClick()
                                                                   Return True
                                                               End If
                                                               Return False
                                                           End Function)
                               Rispondi(Of LogicPaint.frmIP_Address)(Sub(F)
                                                                         Indirizzo(F)
                                                                         ' The mark is cleared inside the handler, because
                                                                         ' the window is still visible here and Sciogli skips
                                                                         ' visible forms. Without this, the next address
                                                                         ' request would not be answered.
                                                                         F.Tag = Nothing
                                                                     End Sub)
                               Rispondi(Of LogicPaint.frmRichiesta)(Sub(F)
                                                                        F.txtRisposta.Text = Porte.Dequeue()
                                                                        F.btnOK.PerformClick()
                                                                    End Sub)
                               Rispondi(Of LogicPaint.frmTcpClient)(Sub(F)
                                                                        F.btnTcpClientAddr.PerformClick()
                                                                        F.btnTcpClientPort.PerformClick()
                                                                        F.btnAggiungiSlot.PerformClick()
                                                                        ' A slot is added and edited, and then the window is
                                                                        ' cancelled. The expected SLOT_000 and Var_Id 7 show
                                                                        ' that these values still reach the project.
                                                                        F.cmbEnabled.SelectedIndex = 1
                                                                        F.txtVarId.Text = "7"
                                                                        F.btnAnnulla.PerformClick()
                                                                    End Sub)
                               Rispondi(Of LogicPaint.frmMQTT)(Sub(F)
                                                                   F.btnMqttIpAddr.PerformClick()
                                                                   F.btnMqttPort.PerformClick()
                                                                   F.txtMqttClient.Text = "lp1"
                                                                   F.btnAggiungiSlot.PerformClick()
                                                                   F.btnAnnulla.PerformClick()
                                                               End Sub)
                               Rispondi(Of LogicPaint.frmUdpClient)(Sub(F)
                                                                        F.btnUdpClientAddr.PerformClick()
                                                                        F.btnUdpClientPort.PerformClick()
                                                                        F.txtUdpClientDataAddr.Text = "100"
                                                                        F.rbWordWide.Checked = True
                                                                        F.btnAnnulla.PerformClick()
                                                                    End Sub)
                               Rispondi(Of LogicPaint.frmConfigProtocolli)(Sub(F)
                                                                              ' Each protocol window and its address and port
                                                                              ' dialogs are default instances. The marks are
                                                                              ' cleared before every key, so each window that a
                                                                              ' key opens is answered afresh.
                                                                              Sciogli()
                                                                              Programma.Premi(F, Keys.F7)
                                                                              Sciogli()
                                                                              Programma.Premi(F, Keys.F8)
                                                                              Sciogli()
                                                                              Programma.Premi(F, Keys.F9)
                                                                              ' Cancel is pressed on the protocol window as well,
                                                                              ' after all three sub-windows have been answered.
                                                                              F.btnAnnulla.PerformClick()
                                                                          End Sub)
                               Menu(M.tsmConfigProtEth)
                               Programma.Ris("dopo", Leggi())
                               SalvaERiapri()
                               Programma.Ris("riaperto", Leggi())
                           End Sub)
    End Sub

    ' ---- 57. UI language ----

    ''' <summary>English, chosen in the language menu, relabels the menus from its own file; Italian, chosen again, brings
    ''' back every Italian label.</summary>
    <Fact>
    Public Sub OgniLinguaRinominaIMenu()
        Dim R = Programma.Esegui(AddressOf ScenarioLingua)
        Dim Voci = R("voci").Split("|"c).Select(AddressOf Integer.Parse).ToArray()
        ' English must change more than three quarters of the labels: with 100 labels, 100 * 3 \ 4
        ' = 75, so at least 76 must differ. The message shows the three counts.
        Assert.True(Voci(1) > Voci(0) * 3 \ 4, R("voci"))
        ' After switching back to Italian, no label may differ from the first reading.
        Assert.Equal(0, Voci(2))
    End Sub

    Public Shared Sub ScenarioLingua()
        ' Collects each top menu's first-level items followed by the menu itself, skipping
        ' separators and other non-menu items. The order is fixed, so Zip compares each label with
        ' the same item's later label.
        Dim Testi = Function() M.MenuStripMain.Items.OfType(Of ToolStripMenuItem).SelectMany(Function(V) V.DropDownItems.OfType(Of ToolStripMenuItem).Append(V)).Select(Function(V) V.Text).ToList()
        Progetto("GTS_240", Sub()
                                Dim Italiano = Testi()
                                Menu(M.tsmInglese)
                                Dim Inglese = Testi()
                                Menu(M.tsmItaliano)
                                ' Three counts: all labels, those changed by English, and those
                                ' still different after Italian is chosen again. Testi() is read
                                ' anew for the last one.
                                Programma.Ris("voci", Italiano.Count & "|" & Italiano.Zip(Inglese, Function(A, B) A <> B).Count(Function(D) D) & "|" & Italiano.Zip(Testi(), Function(A, B) A <> B).Count(Function(D) D))
                            End Sub)
    End Sub

    ' ---- 58. Theme ----

    ''' <summary>Each theme chosen in the menu repaints the main window and its menu bar in its own colours.</summary>
    <Fact>
    Public Sub TemaCambiaIColori()
        Dim R = Programma.Esegui(AddressOf ScenarioTema)
        ' The three themes must give three different colours for the window and three for the menu
        ' bar.
        Assert.Equal(3, R("finestra").Split(" "c).Distinct().Count())
        Assert.Equal(3, R("menu").Split(" "c).Distinct().Count())
    End Sub

    Public Shared Sub ScenarioTema()
        ' Renders the control into a bitmap and samples a pixel 3 in from its right edge and 3
        ' down. Name gives a hex ARGB text for such a colour, so colours compare as strings.
        Dim Colore = Function(C As Control)
                         Using B As New System.Drawing.Bitmap(C.Width, C.Height)
                             C.DrawToBitmap(B, New System.Drawing.Rectangle(0, 0, C.Width, C.Height))
                             Return B.GetPixel(C.Width - 3, 3).Name
                         End Using
                     End Function
        Progetto("GTS_240", Sub()
                                Dim Finestra As New List(Of String), Barra As New List(Of String)
                                ' After each theme click, the window and the menu bar are sampled
                                ' once, giving three readings of each.
                                For Each Voce In {M.tsmTemaOffice2010Black, M.tsmTemaSparkleOrange, M.tsmTemaProfessionalSystem}
                                    Menu(Voce)
                                    Finestra.Add(Colore(M)) : Barra.Add(Colore(M.MenuStripMain))
                                Next
                                Programma.Ris("finestra", String.Join(" ", Finestra))
                                Programma.Ris("menu", String.Join(" ", Barra))
                            End Sub)
    End Sub

    ' ---- 59. Other preferences ----

    ''' <summary>Preferences take effect in the editor: the COM port chosen in the tool strip is named in the status strip,
    ''' large icons load the 32-pixel menu images, the PLC background of frmColoriSfondo (a colour kept, then the default)
    ''' repaints the instruction list, and frmImpostaEditor refuses a missing image editor and keeps one that then starts.</summary>
    <Fact>
    Public Sub PreferenzeCambianoLEditor()
        Dim R = Programma.Esegui(AddressOf ScenarioPreferenze)
        Assert.Equal("COM 3|32|True|False", R("effetti"))
        Assert.Contains("/tmp/nessun_editor.exe", R("visti"))
        Assert.True(File.Exists(R("avviato")))
    End Sub

    Public Shared Sub ScenarioPreferenze()
        Progetto("GTS_240", Sub()
                                M.tscPortaComPc.SelectedIndex = 2
                                M.tscIcone.SelectedIndex = 0
                                ' The PLC background is set to red directly in the settings. The
                                ' first frmColoriSfondo keeps it with OK; the second presses the
                                ' default first, so the list is red once and then not red.
                                LogicPaint.My.MySettings.Default.BackPlc = System.Drawing.Color.Red
                                ' Counts the openings of frmColoriSfondo, so that only the second
                                ' one resets the default.
                                Dim Volte As Integer
                                Rispondi(Of LogicPaint.frmColoriSfondo)(Sub(F)
                                                                            Volte += 1
                                                                            If Volte = 2 Then F.btnDefaultPlc.PerformClick()
                                                                            F.btnOK.PerformClick()
                                                                        End Sub)
                                Dim Sfondi As New List(Of Boolean)
                                For i = 1 To 2
                                    Menu(M.tsmSfondo)
                                    Sfondi.Add(M.rtbListaIstruzioni.BackColor = System.Drawing.Color.Red)
                                Next
                                ' The last five characters of the status text (expected "COM 3"
                                ' for index 2), the width of a menu image (32 for index 0), and
                                ' the two background checks.
                                Programma.Ris("effetti", M.tssSelCOM.Text.Substring(M.tssSelCOM.Text.Length - 5) & "|" & M.tsmNuovo.Image.Width & "|" & String.Join("|", Sfondi))
                                ' Image editor: a script that leaves a file behind when it is started.
                                Dim Editor As String = Path.Combine(Path.GetTempPath(), "lp_editor_" & Guid.NewGuid().ToString("N"))
                                ' A shell script that creates Editor & ".avviato" when run. It is
                                ' made executable so it can be started; the file's existence later
                                ' shows that it ran.
                                File.WriteAllText(Editor, "#!/bin/sh" & vbLf & "touch " & Editor & ".avviato" & vbLf)
                                Process.Start("chmod", "+x " & Editor).WaitForExit()
                                ' A path that does not exist comes first and is refused, so it is
                                ' expected among the messages shown. The script comes second and
                                ' is kept.
                                Dim Tentativi As New Queue(Of String)({"/tmp/nessun_editor.exe", Editor})
                                Rispondi(Of LogicPaint.frmImpostaEditor)(Sub(F)
                                                                             ' The text box and the OK button are found by type
                                                                             ' and caption, not by name.
                                                                             Dim Testo = F.Controls.OfType(Of TextBox)().First()
                                                                             Dim OK = F.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK")
                                                                             ' The same dialog takes both attempts. After the
                                                                             ' refused path it stays open, and the second OK is
                                                                             ' pressed on it.
                                                                             Do While Tentativi.Count > 0
                                                                                 Testo.Text = Tentativi.Dequeue()
                                                                                 OK.PerformClick()
                                                                             Loop
                                                                         End Sub)
                                Menu(M.tsmApriEditorImmagini)
                                ' Gives the started script time to run and create its file before
                                ' the path is recorded.
                                Threading.Thread.Sleep(2000)
                                Programma.Ris("avviato", Editor & ".avviato")
                            End Sub)
    End Sub

    ' ---- 60. Help and reference tools ----

    ''' <summary>frmRGB converts a 24-bit colour to the 16-bit code; frmInfo names the program; the Cyrillic table lists
    ''' the Cyrillic letter that each PC key types (f: U+0451).</summary>
    <Fact>
    Public Sub StrumentiDiAiuto()
        Dim R = Programma.Esegui(AddressOf ScenarioAiuto)
        ' RGB 5-6-5 coding: red 255 gives 31 << 11 = 0xF800 = 63488, and green 255 gives 63 << 5 =
        ' 0x07E0.
        Assert.Equal("0xF800 Hex|63488 Dec|0x07E0 Hex", R("rgb"))
        Assert.Equal("Informazioni su", R("info"))
        Assert.Equal("1105", R("cirillico"))
    End Sub

    Public Shared Sub ScenarioAiuto()
        Progetto("KS_667", Sub()
                               Rispondi(Of LogicPaint.frmRGB)(Sub(F)
                                                                  F.txtR.Text = "255"
                                                                  F.btnConverti.PerformClick()
                                                                  Dim Rosso() As String = F.Controls.Find("lblColore16Bit", True)(0).Text.Split(New String() {vbCrLf}, StringSplitOptions.None)
                                                                  F.txtR.Text = "0" : F.txtG.Text = "255"
                                                                  F.btnConverti.PerformClick()
                                                                  Programma.Ris("rgb", Rosso(1) & "|" & Rosso(2) & "|" & F.Controls.Find("lblColore16Bit", True)(0).Text.Split(New String() {vbCrLf}, StringSplitOptions.None)(1))
                                                                  F.btnChiudi.PerformClick()
                                                              End Sub)
                               Rispondi(Of LogicPaint.frmInfo)(Sub(F)
                                                                   ' Only the part of the title as long as
                                                                   ' ResourcesLang(107) is kept, so the test does not
                                                                   ' depend on the rest of the title.
                                                                   Programma.Ris("info", F.Text.Substring(0, ResourcesLang(107).Length))
                                                                   F.OKButton.PerformClick()
                                                               End Sub)
                               Rispondi(Of LogicPaint.frmTabellaCirillico)(Sub(F)
                                                                               Dim Righe = F.Controls.OfType(Of DataGridView).First().Rows.Cast(Of DataGridViewRow)
                                                                               ' Finds the row whose first cell is "f" and records
                                                                               ' the character code of its second cell. 1105 is
                                                                               ' U+0451.
                                                                               Programma.Ris("cirillico", AscW(CStr(Righe.First(Function(G) CStr(G.Cells(0).Value) = "f").Cells(1).Value)))
                                                                               F.Close()
                                                                           End Sub)
                               Menu(M.tsmConvertiColore)
                               Menu(M.tsmInfo)
                               Menu(M.tsmTabellaCirillico)
                           End Sub)
    End Sub

    ' ---- 61. Remote control ----

    ''' <summary>On a terminal with the remote-control option, Controllo remoto starts RemoteControl.exe with the saved
    ''' project, and the editor waits until that program has ended.</summary>
    <Fact>
    Public Sub ControlloRemotoAttendeIlProgramma()
        Dim R = Programma.Esegui(AddressOf ScenarioRemoto)
        ' The recorded command line must end with the program followed by the saved project's
        ' path.
        Assert.EndsWith("RemoteControl.exe " & R("progetto"), R("avviato"))
        Assert.Equal("False|True", R("durante") & "|" & R("dopo"))
        ' From the place where the refusal text first appears, the list of messages seen must go
        ' on with that text and then " | ". This places the message among those shown.
        Assert.StartsWith(R("spento") & " | ", R("visti").Substring(R("visti").IndexOf(R("spento"))))
    End Sub

    Public Shared Sub ScenarioRemoto()
        Progetto("KS_667", Sub()
                               ' Refused while the project's Remote Control option is off.
                               Programma.Ris("spento", ResourcesLang(1409))
                               Menu(M.tsmRemoteControl)
                               Rispondi(Of LogicPaint.frmOpzioniProgetto)(Sub(F)
                                                                              F.chkRemoteControl.Checked = True
                                                                              F.btnOK.PerformClick()
                                                                          End Sub)
                               ' Turns the Remote Control option on through the options window, so
                               ' the next click starts the program.
                               Menu(M.tsmOpzioniProgetto)
                               Dim Nome As String = Path.Combine(Path.GetTempPath(), "lp_remoto_" & Guid.NewGuid().ToString("N") & ".lpk")
                               File.WriteAllText(Nome, String.Empty)
                               ' Saved to its own temporary file, and this path is expected at the
                               ' end of the started program's command line.
                               SalvaProgetto(Nome, False, False)
                               Programma.Ris("progetto", Nome)
                               ' Looks for the started program among the processes; while the editor still waits, ends it.
                               Dim Tornato As Boolean, Avviato As Process = Nothing
                               ' The loop stops once the menu call has returned or the program has
                               ' been found and ended.
                               Dim Osserva As New Threading.Thread(Sub()
                                                                       Do Until Tornato OrElse Avviato IsNot Nothing
                                                                           For Each D In Directory.GetDirectories("/proc")
                                                                               Dim Riga As String = ""
                                                                               Try
                                                                                   ' /proc cmdline separates arguments with NUL
                                                                                   ' characters, turned here into spaces. A process
                                                                                   ' that cannot be read leaves the line empty and is
                                                                                   ' passed over.
                                                                                   Riga = File.ReadAllText(D & "/cmdline").Replace(ControlChars.NullChar, " "c).Trim()
                                                                               Catch
                                                                               End Try
                                                                               ' Keeps only a child of this process. After the last
                                                                               ' ")" the stat text reads " S ppid ...", and Split
                                                                               ' on spaces gives "", the state, then the parent id
                                                                               ' at index 2.
                                                                               If Not Riga.Contains("RemoteControl.exe") OrElse Split(File.ReadAllText(D & "/stat").Split(")"c).Last())(2) <> CStr(Process.GetCurrentProcess().Id) Then Continue For
                                                                               Programma.Ris("avviato", Riga)
                                                                               ' Waits a second, then records Tornato. While the
                                                                               ' editor still waits it is False, and killing the
                                                                               ' program is what lets the menu call return.
                                                                               Threading.Thread.Sleep(1000)
                                                                               Programma.Ris("durante", Tornato)
                                                                               Avviato = Process.GetProcessById(CInt(Path.GetFileName(D)))
                                                                               Avviato.Kill()
                                                                               Exit Do
                                                                           Next
                                                                           ' Polls every 100 ms until the program appears.
                                                                           Threading.Thread.Sleep(100)
                                                                       Loop
                                                                   End Sub) With {.IsBackground = True}
                               Osserva.Start()
                               ' The program looks in its folder with "LogicPaint" read as "RemoteControl": where a checkout's path names it, that folder.
                               Dim Cartella As String = WorkDirectory.Replace("LogicPaint", "RemoteControl"), Fatta As String = Cartella
                               Do Until Directory.Exists(Path.GetDirectoryName(Fatta)) : Fatta = Path.GetDirectoryName(Fatta) : Loop
                               ' If the folder already exists, nothing is created here, so nothing
                               ' is to be deleted.
                               If Directory.Exists(Cartella) Then Fatta = Nothing
                               ' Only when the path names LogicPaint is a folder made, and the
                               ' program copied into it.
                               If Cartella <> WorkDirectory Then Directory.CreateDirectory(Cartella) : File.Copy(WorkDirectory & "/RemoteControl.exe", Cartella & "/RemoteControl.exe", True)
                               Try
                                   ' Blocks until the started program ends, which the watching
                                   ' thread brings about by killing it.
                                   Menu(M.tsmRemoteControl)
                               Finally
                                   ' What the test made outside the checkout goes when it ends.
                                   If Cartella <> WorkDirectory AndAlso Fatta IsNot Nothing Then Directory.Delete(Fatta, True)
                               End Try
                               ' Set after the menu call has returned, so the watcher stops if it
                               ' is still looking. "dopo" is True only if the program was found
                               ' and has exited.
                               Tornato = True
                               Programma.Ris("dopo", Avviato IsNot Nothing AndAlso Avviato.HasExited)
                           End Sub)
    End Sub
End Class
