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
        Dim Fs = LogicPaint.My.MyProject.Forms
        For Each C As FieldInfo In Fs.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
            Dim Fm = TryCast(C.GetValue(Fs), Form)
            If Fm IsNot Nothing AndAlso Not Fm.Visible AndAlso Fm.Tag Is "visto" Then Fm.Tag = Nothing
        Next
    End Sub

    ''' <summary>Clicks a menu item of the main window as the user does.</summary>
    Private Shared Sub Menu(Voce As ToolStripItem)
        Sciogli()
        Voce.PerformClick()
    End Sub

    ''' <summary>Answers the first window of type T that opens with Azione.</summary>
    Private Shared Sub Rispondi(Of T As Form)(Azione As Action(Of T))
        Programma.Gestori.Insert(0, Function(F)
                                        If Not TypeOf F Is T OrElse Not Lavorando Then Return False
                                        Azione(DirectCast(F, T))
                                        Return True
                                    End Function)
    End Sub

    Private Shared Lavorando As Boolean

    Private Shared ReadOnly Property M As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    ''' <summary>Makes a new project for Terminale and runs Lavoro once it is open.</summary>
    Private Shared Sub Progetto(Terminale As String, Lavoro As Action)
        Programma.NuovoProgetto(Terminale)
        Programma.Lavoro = Sub()
                               Lavorando = True
                               Lavoro()
                           End Sub
    End Sub

    ''' <summary>Saves the project with SalvaProgetto into a new file and opens it again with ApriProgettoEsistente.</summary>
    Private Shared Sub SalvaERiapri()
        Dim Nome As String = Path.Combine(Path.GetTempPath(), "lp_opz_" & Guid.NewGuid().ToString("N") & ".lpk")
        File.WriteAllText(Nome, String.Empty)
        SalvaProgetto(Nome, False, False)
        Terminale = Nothing
        ApriProgettoEsistente(Nome, False)
        File.Delete(Nome)
    End Sub

    ' ---- 37. Project options ----

    ''' <summary>General and serial settings entered in the project options are kept in the project file.</summary>
    <Fact>
    Public Sub OpzioniProgettoRestanoNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioOpzioni)
        Assert.Equal("Linea 3|True|25|38400", R("dopo OK"))
        Assert.Equal("Linea 3|True|25|38400", R("riaperto"))
        Assert.Equal("Linea 3|True", R("annullato"))
    End Sub

    Public Shared Sub ScenarioOpzioni()
        Dim Leggi = Function() Terminale.Descrizione & "|" & Terminale.NumKey & "|" & Terminale.ComDelay & "|" & Terminale.SerialiSet(1).Baud
        Progetto("GTS_240", Sub()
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
                                                                               Prima = False
                                                                           End Sub)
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
        Assert.Equal("2|SEM 4424R|1200|True|True|64", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioEspansioni()
        Progetto("KS_667", Sub()
                               Rispondi(Of LogicPaint.frmOpzioniProgetto)(Sub(F)
                                                                              F.cmbNumEspansioni.SelectedIndex = 2
                                                                              Programma.Premi(F, Keys.F7)
                                                                              Programma.Premi(F, Keys.F6)
                                                                              F.btnOK.PerformClick()
                                                                          End Sub)
                               Rispondi(Of LogicPaint.frmConfiguraEspansioni)(Sub(F)
                                                                                  F.dgvConfigEspansioni(1, 1).Value = "SEM 4424R"
                                                                                  F.dgvConfigEspansioni(4, 1).Value = "1200"
                                                                                  F.chkDisplay.Checked = True
                                                                                  F.btnOK.PerformClick()
                                                                              End Sub)
                               Rispondi(Of LogicPaint.frmFIFO)(Sub(F)
                                                                   F.txtDimFIFO_0.Text = "64"
                                                                   F.btnOK.PerformClick()
                                                               End Sub)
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
        Assert.Equal(R("dopo"), R("riaperto"))
        Assert.Equal("True|False|True|True|True|True|0080|DATA_10|DATA_11", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioRisorse()
        Dim Leggi = Function() Encoders(1).EnaChEnco & "|" & Encoders(1).MonoBidi & "|" & CanaliPID(0).EnaChPid & "|" & CanaliPID(0).RegTemp & "|" &
                        Terminale.Ena_RTC & "|" & Terminale.Ena_WeekProgs & "|" & Terminale.ConfigSerialInp & "|" & Encoders(1).Field(0) & "|" & Encoders(1).Field(1)
        Dim Dato As Integer = 10
        ' The RTC and week-program switches are on terminals whose ladder is compiled (GTS_240).
        Progetto("GTS_240", Sub()
                               Rispondi(Of LogicPaint.frmEncoders)(Sub(F)
                                                                       F.chkAttiva_Ch1.Checked = True
                                                                       F.chkEnco_Ch1.Checked = True
                                                                       F.rbBidi.Checked = True
                                                                       ' The parameter dialog shown twice: the address, then the preset of the channel shown (1).
                                                                       For Each B In {F.btnModificaAddress, F.btnModificaPreset}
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
        Dim R = Programma.Esegui(AddressOf ScenarioRegoleGts)
        Assert.Equal("False|False|False", R("menu"))
        Assert.Equal("False", R("encoder annullato"))
        Assert.Equal("255|0", R("ritardo"))
        R = Programma.Esegui(AddressOf ScenarioRegoleKs)
        Assert.Equal("True|True|True", R("menu"))
        Assert.Equal("0|0", R("log"))
        Assert.Contains("Log n^ 1", R("titoli"))
    End Sub

    Public Shared Sub ScenarioRegoleGts()
        Progetto("GTS_240", Sub()
                                Programma.Ris("menu", M.tsmGestioneLog.Enabled & "|" & M.tsmConfigurazioneEth.Enabled & "|" & M.tsmConfigProtEth.Enabled)
                                Rispondi(Of LogicPaint.frmEncoders)(Sub(F)
                                                                        F.chkAttiva_Ch0.Checked = True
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
                                Programma.Ris("ritardo", Terminale.ComDelay & "|" & Terminale.TimePaginaIniz)
                            End Sub)
    End Sub

    Public Shared Sub ScenarioRegoleKs()
        Progetto("KS_667", Sub()
                               Programma.Ris("menu", M.tsmGestioneLog.Enabled & "|" & M.tsmConfigurazioneEth.Enabled & "|" & M.tsmConfigProtEth.Enabled)
                               Rispondi(Of LogicPaint.frmLog)(Sub(F)
                                                                  F.txtValLogStart.Text = "9"
                                                                  F.txtValLogStop.Text = "3"
                                                                  F.btnOK.PerformClick()
                                                                  Programma.Ris("aperto", F.Visible)
                                                                  F.btnAnnulla.PerformClick()
                                                              End Sub)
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
        Assert.Equal("10.0.0.5|2121|True|utente|plc@example.com|a@example.com|Allarme|SEND LOG", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioConfigEth()
        Progetto("KS_667", Sub()
                               Rispondi(Of LogicPaint.frmConfigEth)(Sub(F)
                                                                        F.chkSMTPAuthenticationRequired.Checked = True
                                                                        F.txtSMTP_Username.Text = "utente"
                                                                        F.txtFromEmail.Text = "plc@example.com"
                                                                        F.txtToEmail.Text = "a@example.com"
                                                                        F.txtSubject.Text = "Allarme"
                                                                        F.cmbNumMsg.SelectedIndex = 2
                                                                        F.rbLog.Checked = True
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
        Assert.Equal("127.0.0.1|5020|1|SLOT_000|7|127.0.0.1|1883|lp1|1|SLOT_000|127.0.0.1|9999|100|1", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioProtocolli()
        Dim Leggi = Function() TCP_Client_IP & "|" & TCP_Client_Port & "|" & TCP_Client_Slots.Count & "|" & TCP_Client_Slots(0).Nome & "|" & TCP_Client_Slots(0).Var_Id & "|" &
                                MQTT_IP & "|" & MQTT_Port & "|" & MQTT_Client & "|" & MQTT_List_JSON.Count & "|" & MQTT_List_JSON(0).Nome & "|" &
                                UDP_Client_IP & "|" & UDP_Client_Port & "|" & UDP_Client_Data_Addr & "|" & UDP_Client_Config
        Dim Indirizzo As Action(Of LogicPaint.frmIP_Address) = Sub(F)
                                                                   F.txtIPAddr0.Text = "127" : F.txtIPAddr1.Text = "0" : F.txtIPAddr2.Text = "0" : F.txtIPAddr3.Text = "1"
                                                                   F.btnOK.PerformClick()
                                                               End Sub
        Progetto("KS_667", Sub()
                               Dim Porte As New Queue(Of String)({"5020", "1883", "9999"})
                               Programma.Gestori.Insert(0, Function(F)
                                                               If F.GetType() Is GetType(Form) AndAlso F.AcceptButton IsNot Nothing Then ' InputBox
                                                                   F.AcceptButton.PerformClick()
                                                                   Return True
                                                               End If
                                                               Return False
                                                           End Function)
                               Rispondi(Of LogicPaint.frmIP_Address)(Sub(F)
                                                                         Indirizzo(F)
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
                                                                              Sciogli()
                                                                              Programma.Premi(F, Keys.F7)
                                                                              Sciogli()
                                                                              Programma.Premi(F, Keys.F8)
                                                                              Sciogli()
                                                                              Programma.Premi(F, Keys.F9)
                                                                              F.btnAnnulla.PerformClick()
                                                                          End Sub)
                               Menu(M.tsmConfigProtEth)
                               Programma.Ris("dopo", Leggi())
                               SalvaERiapri()
                               Programma.Ris("riaperto", Leggi())
                           End Sub)
    End Sub

    ' ---- 57. UI language ----

    ''' <summary>English and Italian, chosen in the language menu, relabel the menus and the status strip from their own
    ''' file and are saved in My.Settings.LinguaPC; Polish and German (menu items hidden by the designer) load from the
    ''' saved setting as at a start.</summary>
    <Fact>
    Public Sub OgniLinguaRinominaIMenu()
        Dim R = Programma.Esegui(AddressOf ScenarioLingua)
        Assert.Equal("&New|English|1;&Nowy|Polski|2;&Neu|Deutsch|3;&Nuovo|Italiano|0", R("lingue"))
    End Sub

    Public Shared Sub ScenarioLingua()
        Progetto("GTS_240", Sub()
                                Dim Viste As New List(Of String)
                                Dim Vista = Sub() Viste.Add(M.tsmNuovo.Text & "|" & M.tssLinguaPC.Text & "|" & New LogicPaint.My.MySettings().LinguaPC)
                                Menu(M.tsmInglese) : Vista()
                                For Each Lingua In {2, 3}
                                    LogicPaint.My.MySettings.Default.LinguaPC = Lingua
                                    LogicPaint.My.MySettings.Default.Save()
                                    AggiornaLingua(True) : Vista()
                                Next
                                Menu(M.tsmItaliano) : Vista()
                                Programma.Ris("lingue", String.Join(";", Viste))
                            End Sub)
    End Sub

    ' ---- 58. Theme ----

    ''' <summary>A theme sets the Krypton palette mode, checks only its own menu item, names itself in the status strip and
    ''' is saved in My.Settings.Tema.</summary>
    <Fact>
    Public Sub TemaSalvatoNelleImpostazioni()
        Dim R = Programma.Esegui(AddressOf ScenarioTema)
        Assert.Equal("Office2010Black|2|1|True", R("nero"))
        Assert.Equal("SparkleOrange|3|1", R("arancio"))
    End Sub

    Public Shared Sub ScenarioTema()
        Dim Spuntati = Function() M.tsmTema.DropDownItems.OfType(Of ToolStripMenuItem).Count(Function(V) V.Checked)
        Progetto("GTS_240", Sub()
                                Menu(M.tsmTemaOffice2010Black)
                                Dim Salvato As New LogicPaint.My.MySettings()
                                Programma.Ris("nero", M.DLC_Manager.GlobalPaletteMode.ToString() & "|" & Salvato.Tema & "|" & Spuntati() & "|" & M.tssTema.Text.EndsWith(ResourcesLang(581)))
                                Menu(M.tsmTemaSparkleOrange)
                                Programma.Ris("arancio", M.DLC_Manager.GlobalPaletteMode.ToString() & "|" & LogicPaint.My.MySettings.Default.Tema & "|" & Spuntati())
                            End Sub)
    End Sub

    ' ---- 59. Other preferences ----

    ''' <summary>COM port, keyboard, grid, icons, protocol and baud rates chosen in the tool-strip combos, the KS556 and
    ''' fast-load switches, the default background colours (frmColoriSfondo) and the image editor (frmImpostaEditor) are
    ''' saved in My.Settings.</summary>
    <Fact>
    Public Sub PreferenzeSalvateNelleImpostazioni()
        Dim R = Programma.Esegui(AddressOf ScenarioPreferenze)
        Assert.Equal("2|1|1|1|1|3|1|True|True", R("combo"))
        Assert.Equal("COM 3", R("stato"))
        Assert.Equal("True", R("sfondo"))
        Assert.Equal("/bin/true", R("editor"))
        Assert.Contains("/tmp/nessun_editor.exe", R("visti"))
    End Sub

    Public Shared Sub ScenarioPreferenze()
        Progetto("GTS_240", Sub()
                                M.tscPortaComPc.SelectedIndex = 2
                                M.tscTastiera.SelectedIndex = 1
                                M.tscGriglia.SelectedIndex = 1
                                M.tscIcone.SelectedIndex = 1
                                M.tscProtocolloTrasmissione.SelectedIndex = 1
                                M.tscBaudRateOnLine.SelectedIndex = 3
                                M.tscBaudRateGTS_240.SelectedIndex = 1
                                Menu(M.tsmCompilazioneKS556)
                                Menu(M.tsmFastLoadPages)
                                Dim S As New LogicPaint.My.MySettings()
                                Programma.Ris("combo", S.PortaComPC & "|" & S.Tastiera & "|" & S.Griglia & "|" & S.Icone & "|" & S.ProtocolloTX & "|" & S.BaudRateOnLine & "|" & S.BaudRateGTS240 & "|" & S.CompilazioneKS556 & "|" & S.FastLoadPages)
                                Programma.Ris("stato", M.tssSelCOM.Text.Substring(M.tssSelCOM.Text.Length - 5))
                                ' Background colours: the PLC default restores a colour changed earlier.
                                Dim Predefinito As System.Drawing.Color = LogicPaint.My.MySettings.Default.BackPlc
                                LogicPaint.My.MySettings.Default.BackPlc = System.Drawing.Color.Red
                                Rispondi(Of LogicPaint.frmColoriSfondo)(Sub(F)
                                                                            F.btnDefaultPlc.PerformClick()
                                                                            F.btnOK.PerformClick()
                                                                        End Sub)
                                Menu(M.tsmSfondo)
                                Programma.Ris("sfondo", New LogicPaint.My.MySettings().BackPlc <> System.Drawing.Color.Red)
                                ' Image editor: a missing program is refused, an existing one is kept and started.
                                Dim Tentativi As New Queue(Of String)({"/tmp/nessun_editor.exe", "/bin/true"})
                                Rispondi(Of LogicPaint.frmImpostaEditor)(Sub(F)
                                                                             Dim Testo = F.Controls.OfType(Of TextBox)().First()
                                                                             Dim OK = F.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK")
                                                                             Do While Tentativi.Count > 0
                                                                                 Testo.Text = Tentativi.Dequeue()
                                                                                 OK.PerformClick()
                                                                             Loop
                                                                         End Sub)
                                Menu(M.tsmApriEditorImmagini)
                                Programma.Ris("editor", New LogicPaint.My.MySettings().EditorImmagini)
                            End Sub)
    End Sub

    ' ---- 60. Help and reference tools ----

    ''' <summary>frmRGB converts a 24-bit colour to the 16-bit code; frmInfo names the program; on a colour terminal the
    ''' Cyrillic table opens; the help files are not shipped.</summary>
    <Fact>
    Public Sub StrumentiDiAiuto()
        Dim R = Programma.Esegui(AddressOf ScenarioAiuto)
        Assert.Equal("0xF800 Hex|63488 Dec|0x07E0 Hex", R("rgb"))
        Assert.Equal("Informazioni su", R("info"))
        Assert.Equal("False|True", R("tabelle"))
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
                                                                   Programma.Ris("info", F.Text.Substring(0, ResourcesLang(107).Length))
                                                                   F.OKButton.PerformClick()
                                                               End Sub)
                               Menu(M.tsmConvertiColore)
                               Menu(M.tsmInfo)
                               Programma.Ris("tabelle", M.tsmTabellaColori.Enabled & "|" & M.tsmTabellaCirillico.Enabled)
                               Menu(M.tsmTabellaCirillico)
                               Menu(M.tsmHelp)
                           End Sub)
    End Sub
End Class
