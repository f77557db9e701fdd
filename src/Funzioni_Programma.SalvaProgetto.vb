' Saves the whole project as a text file made of [Section] headers, Key=Value lines and blank
' separator lines, covering network settings, terminal settings, tables, pages, alarms, variables
' and the PLC program. SalvaProgetto first settles the target path, showing a save dialog only
' when needed. It then writes every section through the shared FileWriter into
' Resources\TmpSave.ker under WorkDirectory. Only after that file is complete and closed is it
' copied over the target. Helper routines called between its own writes run while FileWriter is
' open, so their place in the output follows call order. Option Compare Text makes the = and <>
' string tests here case-insensitive, so a Display of "graphic" passes the "GRAPHIC" checks, while
' String.Contains keeps its case-sensitive ordinal match.
Option Compare Text

Imports System.Data.OleDb
Imports System.Linq
Imports System.Math
Imports System.Text
Imports System.IO
Partial Module Funzioni_Programma

    ''' <summary>
    ''' NomeFile is the current or suggested path, and FlgConNome forces the dialog even when that
    ''' file exists. FlgSaltaNome never shows the dialog and leaves settings, recent files, image
    ''' cleanup, FileName, NomeElencoVarDebug and FlgEditPrj untouched, so with it the body runs
    ''' only when NomeFile already exists.
    ''' </summary>
    Public Sub SalvaProgetto(ByVal NomeFile As String, ByVal FlgConNome As Boolean, ByVal FlgSaltaNome As Boolean)

        ' Salvataggio progetto

        FileWriter = Nothing

        ' An Exit Sub after a cancelled dialog still runs the Finally block, so the Plc/CanOpen
        ' restore and the toolbox refresh happen on every way out of this method.
        Try
            ' 0 is DialogResult.None, not OK (which is 1), so when no dialog is shown only the
            ' existence of NomeFile lets the save go ahead at the check below.
            Dim Risposta As Integer = 0
            ' The dialog object is created even when it is never shown, because its FileName
            ' property also serves as the holder of the target path further down.
            Dim sfdProject As New SaveFileDialog

            ' FlgSaltaNome True never asks. Otherwise a path not on disk always asks, and an
            ' existing file asks only when FlgConNome is True. Example: an existing NomeFile with
            ' FlgConNome False skips the dialog and saves in place.
            If Not FlgSaltaNome AndAlso ((Not System.IO.File.Exists(NomeFile)) Or FlgConNome) Then

                ' ResourcesLang(3) supplies the dialog title, and the starting folder is the last
                ' save folder kept in settings, which a successful save updates below.
                sfdProject.Title = ResourcesLang(3)
                sfdProject.InitialDirectory = My.MySettings.Default.DirectorySalva

                ' VERSIONE_PROGRAMMA 1 offers only the .hsd extension, labelled with the
                ' application title; any other value offers .ker and .lpk.
                If VERSIONE_PROGRAMMA = 1 Then 'Versione HMI
                    sfdProject.Filter = "File " & My.Application.Info.Title & " (*.hsd)|*.hsd"
                    sfdProject.FilterIndex = 1
                Else 'Versione KERNEL
                    sfdProject.Filter = "File Standard KERNEL (*.ker)|*.ker|LogicPaint KERNEL (*.lpk)|*.lpk"
                    ' FilterIndex is 1-based, so 2 preselects the .lpk entry rather than .ker.
                    sfdProject.FilterIndex = 2
                End If 'If VERSIONE_PROGRAMMA = 1 Then 'Versione HMI

                ' Proposes the current name without its folder and without its last four
                ' characters, the dot and a three-letter extension: C:\Prj\Linea.ker gives Linea.
                ' A file name shorter than four characters makes Substring throw, which ends in
                ' the Catch block.
                If NomeFile <> String.Empty Then sfdProject.FileName = System.IO.Path.GetFileName(NomeFile).Substring(0, System.IO.Path.GetFileName(NomeFile).Length - 4)

                ' With RestoreDirectory False the process current directory may stay at the folder
                ' the user browsed to.
                sfdProject.RestoreDirectory = False
                ' The dialog asks before replacing an existing file; the copy at the end deletes
                ' the target without asking again.
                sfdProject.OverwritePrompt = True
                Risposta = sfdProject.ShowDialog
                ' Any answer other than OK leaves without writing anything or touching settings;
                ' FileWriter is still Nothing, so Finally has nothing to close.
                If Risposta <> Windows.Forms.DialogResult.OK Then Exit Sub

            End If 'If Not FlgSaltaNome AndAlso ((Not System.IO.File.Exists(NomeFile)) Or FlgConNome) Then

            ' Runs when the user confirmed the dialog or when NomeFile exists on disk, the latter
            ' covering both the silent in-place save and an undo snapshot. With FlgSaltaNome and a
            ' missing NomeFile nothing is written.
            If Risposta = Windows.Forms.DialogResult.OK Or System.IO.File.Exists(NomeFile) Then

                If Not FlgSaltaNome Then
                    ' PuliziaImmagini is called only for real saves, never for a snapshot, and
                    ' before any section is written.
                    PuliziaImmagini()
                End If

                ' When the dialog was skipped for an existing file, the dialog's FileName is
                ' loaded with NomeFile so the settings and FileName below use the same path a
                ' dialog answer would give; with FlgConNome True the user's choice is kept.
                If System.IO.File.Exists(NomeFile) = True And FlgConNome = False Then sfdProject.FileName = NomeFile
                ' All output first goes to the fixed file Resources\TmpSave.ker, opened with
                ' overwrite. The real target is replaced only after every section is written, so
                ' an exception mid-write leaves the target as it was.
                FileWriter = New StreamWriter(WorkDirectory & "\Resources\TmpSave.ker")

                If Not FlgSaltaNome Then

                    With My.MySettings.Default

                        ' Both the save and the open dialogs will start from the folder of the
                        ' chosen file next time, and Save persists the settings at once.
                        .DirectorySalva = System.IO.Path.GetDirectoryName(sfdProject.FileName)
                        .DirectoryApri = System.IO.Path.GetDirectoryName(sfdProject.FileName)
                        .Save()
                        ' AggiornaFileRecenti receives the full chosen path, not just the file
                        ' name.
                        MDIMain.AggiornaFileRecenti(sfdProject.FileName)

                    End With

                    ' FileName becomes the project's current path, which the copy step at the end
                    ' uses as destination and the title bar shows. NomeElencoVarDebug keeps only
                    ' the name part, e.g. Linea.ker.
                    FileName = sfdProject.FileName
                    NomeElencoVarDebug = Path.GetFileName(sfdProject.FileName)

                End If

                ' The first line is a fixed marker word; after it values are written verbatim
                ' after the equals sign, with non-string values turned into text by CStr, ToString
                ' or string concatenation.
                FileWriter.WriteLine("LogicPaint")
                FileWriter.WriteLine("[Info]")
                FileWriter.WriteLine("InfoAzienda=" & InfoAzienda)
                FileWriter.WriteLine("InfoStabilimento=" & InfoStabilimento)
                FileWriter.WriteLine("InfoProgetto=" & InfoProgetto)
                FileWriter.WriteLine("InfoVersione=" & InfoVersione)
                FileWriter.WriteLine("InfoAutore=" & InfoAutore)
                FileWriter.WriteLine("InfoNote=" & InfoNote)
                FileWriter.WriteLine("WiFi_Enable_WiFi=" & CStr(WiFi_Enable_WiFi))
                FileWriter.WriteLine("WiFi_Enable_BLE=" & CStr(WiFi_Enable_BLE))
                FileWriter.WriteLine("WiFi_DATA=" & CStr(WiFi_DATA))
                FileWriter.WriteLine("WiFi_Mode=" & CStr(WiFi_Mode))
                FileWriter.WriteLine("WiFi_Safety=" & CStr(WiFi_Safety))
                FileWriter.WriteLine("WiFi_Pass=" & WiFi_Pass)
                FileWriter.WriteLine("WiFi_IP=" & WiFi_IP)
                FileWriter.WriteLine("WiFi_Mask=" & WiFi_Mask)
                FileWriter.WriteLine("WiFi_Gateway=" & WiFi_Gateway)
                FileWriter.WriteLine("WiFi_DNS=" & WiFi_DNS)
                FileWriter.WriteLine("WiFi_Port=" & WiFi_Port)
                FileWriter.WriteLine("WiFi_SSID=" & WiFi_SSID)
                FileWriter.WriteLine("WiFi_HostName=" & WiFi_HostName)
                FileWriter.WriteLine("WiFi_TCPserverTimeout=" & WiFi_TCPserverTimeout)
                FileWriter.WriteLine("TCP_Client_IP=" & TCP_Client_IP)
                FileWriter.WriteLine("TCP_Client_Port=" & TCP_Client_Port)
                FileWriter.WriteLine("TCP_Client_Device_Id=" & TCP_Client_Device_Id)
                FileWriter.WriteLine("TCP_Client_Plant_Id=" & TCP_Client_Plant_Id)
                FileWriter.WriteLine("TCP_Client_Plant_Token=" & TCP_Client_Plant_Token)
                FileWriter.WriteLine("TCP_Client_Cmd_Token=" & TCP_Client_Cmd_Token)
                ' The empty line ends the [Info] block before the next header.
                FileWriter.WriteLine(String.Empty)

                'Slots TCP_CLIENT
                FileWriter.WriteLine("[Slots TCP Client]")
                ' The count line precedes the entries, and every entry key carries its 0-based
                ' position from Contatore. With two slots the keys run TCPClientSlots_0_... and
                ' TCPClientSlots_1_..., eight keys per slot.
                FileWriter.WriteLine("NUM_SLOTS_TCP_CLIENT=" & TCP_Client_Slots.Count)

                ' Contatore is reused as the running index for each list section below and is
                ' reset to 0 before each one.
                Dim Contatore As Integer
                Contatore = 0

                For Each SlotTcpClient As StrutturaSlotTcpClient In TCP_Client_Slots
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_Nome=" & SlotTcpClient.Nome)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_Enabled=" & SlotTcpClient.Enabled)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_VarId=" & SlotTcpClient.Var_Id)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_SensorId=" & SlotTcpClient.Sensor_Id)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_EMode=" & SlotTcpClient.E_Mode)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_TimerSec=" & SlotTcpClient.Timer_Sec)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_MemAddress=" & SlotTcpClient.Mem_Address)
                    FileWriter.WriteLine("TCPClientSlots_" & Contatore & "_MemType=" & SlotTcpClient.Mem_Type)

                    Contatore += 1
                Next

                ' No new header is written before these UDP and MQTT keys, so in the file they
                ' follow the TCP slot entries directly.
                FileWriter.WriteLine("UDP_Client_IP=" & UDP_Client_IP)
                FileWriter.WriteLine("UDP_Client_Port=" & UDP_Client_Port)
                FileWriter.WriteLine("UDP_Client_Config=" & UDP_Client_Config)
                FileWriter.WriteLine("UDP_Client_Data_Addr=" & UDP_Client_Data_Addr)
                FileWriter.WriteLine("UDP_Client_Data_Num=" & UDP_Client_Data_Num)

                FileWriter.WriteLine("MQTT_IP=" & MQTT_IP)
                FileWriter.WriteLine("MQTT_Port=" & MQTT_Port)
                FileWriter.WriteLine("MQTT_Client=" & MQTT_Client)
                ' The MQTT_Username key takes its value from MQTT_AccessToken.
                FileWriter.WriteLine("MQTT_Username=" & MQTT_AccessToken)
                FileWriter.WriteLine("MQTT_Password=" & MQTT_Password)
                FileWriter.WriteLine("MQTT_Topic=" & MQTT_Topic)
                FileWriter.WriteLine("MQTT_Subscribe=" & MQTT_Subscribe)
                FileWriter.WriteLine("MQTT_Request=" & MQTT_Request)
                FileWriter.WriteLine("MQTT_Response=" & MQTT_Response)
                FileWriter.WriteLine("MQTT_Timer=" & MQTT_Timer.ToString)
                FileWriter.WriteLine("MQTT_TimeZone=" & MQTT_TimeZone.ToString)
                FileWriter.WriteLine("MQTT_KeepAlive=" & MQTT_KeepAlive.ToString)

                FileWriter.WriteLine(String.Empty)

                'Slots MQTT
                FileWriter.WriteLine("[Slots MQTT]")
                ' Same layout as the TCP slots: NUM_SLOTS_MQTT, then eight MQTTSlots_n_ keys per
                ' entry, n counting from 0.
                FileWriter.WriteLine("NUM_SLOTS_MQTT=" & MQTT_List_JSON.Count)

                Contatore = 0

                For Each SlotMqtt As StrutturaMqttListJson In MQTT_List_JSON
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Nome=" & SlotMqtt.Nome)
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Testo=" & SlotMqtt.Testo)
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Data_Addr=" & SlotMqtt.Data_Addr)
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Data_Timer=" & SlotMqtt.Data_Timer)
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_LogTimer=" & SlotMqtt.Log_Timer)
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Data_Wide=" & SlotMqtt.Data_Wide)
                    ' Dig and Dec are written under the keys _Digits and _Decimals.
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Digits=" & SlotMqtt.Dig)
                    FileWriter.WriteLine("MQTTSlots_" & Contatore & "_Decimals=" & SlotMqtt.Dec)

                    Contatore += 1
                Next

                FileWriter.WriteLine(String.Empty)

                ' After the blank line these keys follow without a header of their own.
                FileWriter.WriteLine("GPRS_APN=" & GPRS_APN)
                FileWriter.WriteLine("GPRS_Username=" & GPRS_Username)
                FileWriter.WriteLine("GPRS_Password=" & GPRS_Password)
                ' Element 0 of each paired setting goes under the plain key and element 1 under
                ' the same key with _ETH further down, e.g. FTP_Server(0) as FTP_Server and
                ' FTP_Server(1) as FTP_Server_ETH.
                FileWriter.WriteLine("FTP_Server=" & FTP_Server(0))
                FileWriter.WriteLine("FTP_Username=" & FTP_Username(0))
                FileWriter.WriteLine("FTP_Password=" & FTP_Password(0))
                FileWriter.WriteLine("PathFileScript=" & PathFileScript(0))
                FileWriter.WriteLine("NomeFileScript=" & NomeFileScript(0))
                FileWriter.WriteLine("SMTP_SERVER=" & SMTP_SERVER(0))
                FileWriter.WriteLine("SMTP_Username=" & SMTP_Username(0))
                FileWriter.WriteLine("SMTP_Password=" & SMTP_Password(0))
                FileWriter.WriteLine("FROM_Email_Addr=" & FROM_Email_Addr(0))
                FileWriter.WriteLine("TO_Email_Addr=" & TO_Email_Addr(0))
                FileWriter.WriteLine("MAIL_SUBJECT=" & MAIL_SUBJECT(0))
                ' APN_Authentication is a single value; FTP and SMTP authentication follow the
                ' element 0 and element 1 split of the other settings.
                FileWriter.WriteLine("APN_Authentication=" & CStr(APN_Authentication))

                FileWriter.WriteLine("FTP_Authentication=" & CStr(FTP_Authentication(0)))
                FileWriter.WriteLine("SMTP_Authentication=" & CStr(SMTP_Authentication(0)))

                FileWriter.WriteLine("FTP_Server_ETH=" & FTP_Server(1))
                ' FTP_Port is a single value and appears only under the _ETH key.
                FileWriter.WriteLine("FTP_Port_ETH=" & FTP_Port)
                FileWriter.WriteLine("FTP_Username_ETH=" & FTP_Username(1))
                FileWriter.WriteLine("FTP_Password_ETH=" & FTP_Password(1))
                FileWriter.WriteLine("PathFileScript_ETH=" & PathFileScript(1))
                FileWriter.WriteLine("NomeFileScript_ETH=" & NomeFileScript(1))
                FileWriter.WriteLine("SMTP_SERVER_ETH=" & SMTP_SERVER(1))
                FileWriter.WriteLine("SMTP_Username_ETH=" & SMTP_Username(1))
                FileWriter.WriteLine("SMTP_Password_ETH=" & SMTP_Password(1))
                FileWriter.WriteLine("FROM_Email_Addr_ETH=" & FROM_Email_Addr(1))
                FileWriter.WriteLine("TO_Email_Addr_ETH=" & TO_Email_Addr(1))
                FileWriter.WriteLine("MAIL_SUBJECT_ETH=" & MAIL_SUBJECT(1))

                FileWriter.WriteLine("FTP_Authentication_ETH=" & CStr(FTP_Authentication(1)))
                FileWriter.WriteLine("SMTP_Authentication_ETH=" & CStr(SMTP_Authentication(1)))

                ' Sixteen mail message entries with indexes padded to two digits: ih 7 gives
                ' Msg_Mail_To_07 and ih 15 gives Msg_Mail_To_15.
                For ih As Integer = 0 To 15
                    FileWriter.WriteLine("Msg_Mail_To_" & ih.ToString.PadLeft(2, "0") & "=" & Msg_Mail_To(ih))
                    FileWriter.WriteLine("Msg_Mail_Subject_" & ih.ToString.PadLeft(2, "0") & "=" & Msg_Mail_Subject(ih))
                    FileWriter.WriteLine("Msg_Mail_Text_" & ih.ToString.PadLeft(2, "0") & "=" & Msg_Mail_Text(ih))
                Next

                ' The HTML tab block needs both an ARM microprocessor and option 18; otherwise
                ' none of the HTML_ keys appear in the file.
                If Terminale.Microprocessore.Contains("ARM") AndAlso Terminale.Opzioni(18) Then 'TAB HTML

                    FileWriter.WriteLine("HTML_NumTabHtml=" & NumTabHtml.ToString)

                    ' Eight tabs, each with a fixed set of thirteen keys followed by six rows.
                    For ih As Integer = 0 To 7

                        FileWriter.WriteLine("HTML_Titolo_" & ih.ToString & "=" & HTML_Titolo(ih))
                        FileWriter.WriteLine("HTML_SottoTitolo_" & ih.ToString & "=" & HTML_SottoTitolo(ih))
                        FileWriter.WriteLine("HTML_TitoloC1_" & ih.ToString & "=" & HTML_Titolo_Colonna1(ih))
                        FileWriter.WriteLine("HTML_TitoloC2_" & ih.ToString & "=" & HTML_Titolo_Colonna2(ih))
                        FileWriter.WriteLine("HTML_TitoloC3_" & ih.ToString & "=" & HTML_Titolo_Colonna3(ih))
                        FileWriter.WriteLine("HTML_Refresh_" & ih.ToString & "=" & HTML_Refresh(ih))
                        FileWriter.WriteLine("HTML_Logo_" & ih.ToString & "=" & HTML_Logo(ih))
                        FileWriter.WriteLine("HTML_Font_" & ih.ToString & "=" & HTML_Font(ih))
                        ' Colors are stored as the signed 32-bit ARGB integer from ToArgb, so
                        ' opaque white is written as -1.
                        FileWriter.WriteLine("HTML_ForeColor_Titoli_" & ih.ToString & "=" & CStr(HTML_ForeColor_Titoli(ih).ToArgb))
                        FileWriter.WriteLine("HTML_ForeColor_Valori_" & ih.ToString & "=" & CStr(HTML_ForeColor_Valori(ih).ToArgb))
                        FileWriter.WriteLine("HTML_BackColor_Tabella_" & ih.ToString & "=" & CStr(HTML_BackColor_Tabella(ih).ToArgb))
                        FileWriter.WriteLine("HTML_Password_" & ih.ToString & "=" & HTML_Password(ih))
                        FileWriter.WriteLine("HTML_ENA_Pass_" & ih.ToString & "=" & CStr(HTML_ENA_Pass(ih)))

                        For jh As Integer = 0 To 5
                            ' Rows of all tabs share one flat array: tab ih row jh sits at
                            ' ih*6+jh, padded to two digits. Tab 2 row 3 is HTML_Righe_15, and the
                            ' keys run from 00 to 47.
                            FileWriter.WriteLine("HTML_Righe_" & (ih * 6 + jh).ToString.PadLeft(2, "0") & "=" & HTML_Righe(ih * 6 + jh))
                        Next 'For jh As Integer = 0 To 5

                    Next 'For ih As Integer = 0 To 7

                End If 'If Terminale.Microprocessore.Contains("ARM") Then 'TAB HTML

                'Aggiornamento valori PLC e CANOPEN
                With Terminale

                    ' With option 13, Plc and CanOpen take SavePLC and SaveCAN for the length of
                    ' the save, so the filter layout and the PLC section below follow those
                    ' values; the Finally block sets them again from ModePLCTerm.
                    If .Opzioni(13) Then 'PLC e CanOpen integrati
                        .Plc = SavePLC
                        .CanOpen = SaveCAN
                    End If

                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine("[Term_Settings]")
                    FileWriter.WriteLine("Term_Nome=" & .Nome)

                    ' Nine keys for each of six serial ports numbered 0 to 5, e.g.
                    ' Term_SerSet_Baud_3.
                    For ih As Byte = 0 To 5

                        FileWriter.WriteLine("Term_SerSet_Protocollo_" & ih.ToString & "=" & .SerialiSet(ih).Protocollo)
                        FileWriter.WriteLine("Term_SerSet_Baud_" & ih.ToString & "=" & .SerialiSet(ih).Baud)
                        FileWriter.WriteLine("Term_SerSet_Parita_" & ih.ToString & "=" & .SerialiSet(ih).Parita)
                        FileWriter.WriteLine("Term_SerSet_Bits_" & ih.ToString & "=" & .SerialiSet(ih).Bits)
                        FileWriter.WriteLine("Term_SerSet_Stops_" & ih.ToString & "=" & .SerialiSet(ih).Stops)
                        FileWriter.WriteLine("Term_SerSet_VtAddr_" & ih.ToString & "=" & .SerialiSet(ih).VtAddr)
                        FileWriter.WriteLine("Term_SerSet_PlcAddr_" & ih.ToString & "=" & .SerialiSet(ih).PlcAddr)
                        FileWriter.WriteLine("Term_SerSet_PlcArea_" & ih.ToString & "=" & .SerialiSet(ih).PlcArea)
                        FileWriter.WriteLine("Term_SerSet_NrPlc_" & ih.ToString & "=" & .SerialiSet(ih).NrPlc)

                    Next

                    FileWriter.WriteLine("Term_Programmazione=" & CStr(.Programmazione))
                    FileWriter.WriteLine("Term_Descrizione=" & .Descrizione)
                    FileWriter.WriteLine("Term_All_Scroll=" & CStr(.All_Scroll))
                    FileWriter.WriteLine("Term_SetCaratteri=" & CStr(.SetCaratteri))
                    FileWriter.WriteLine("Term_MainCom=" & .MainCom)
                    ' If a delay holds a fraction, CInt rounds it to the nearest whole number with
                    ' halves going to even, so 2.5 is written as 2 and 3.5 as 4.
                    FileWriter.WriteLine("Term_ComDelay=" & CInt(.ComDelay))
                    FileWriter.WriteLine("Term_ModeTermIniDelay=" & CInt(.ModeTermIniDelay))
                    FileWriter.WriteLine("Term_Ini_Page=" & CStr(.Ini_Page))
                    FileWriter.WriteLine("Term_TimePaginaIniz=" & CInt(.TimePaginaIniz))
                    FileWriter.WriteLine("Term_TCiclo=" & CStr(.TCiclo))
                    FileWriter.WriteLine("Term_Modem=" & .Modem)
                    FileWriter.WriteLine("Term_RxDelay485=" & CInt(.RxDelay485))
                    FileWriter.WriteLine("Term_UserIntInibit=" & CStr(.UserIntInibit))
                    FileWriter.WriteLine("Term_Enco_0_Inibit=" & CStr(.Enco_0_Inibit))
                    FileWriter.WriteLine("Term_Enco_1_Inibit=" & CStr(.Enco_1_Inibit))
                    FileWriter.WriteLine("Term_TimerIntTime=" & CStr(.TimerIntTime))
                    FileWriter.WriteLine("Term_MultiPort=" & CStr(.MultiPort))
                    FileWriter.WriteLine("Term_MultiPlc=" & CStr(.MultiPlc))
                    FileWriter.WriteLine("Term_Beeper=" & CStr(.Beeper))
                    FileWriter.WriteLine("Term_BeepAlarm=" & CStr(.BeepAlarm))
                    FileWriter.WriteLine("Term_BeepEEprom=" & CStr(.BeepEEprom))
                    FileWriter.WriteLine("Term_Local=" & CStr(.Local))
                    FileWriter.WriteLine("Term_Clock=" & CStr(.Clock))
                    FileWriter.WriteLine("Term_Pipeline=" & CStr(.Pipeline))
                    FileWriter.WriteLine("Term_NumKey=" & CStr(.NumKey))
                    FileWriter.WriteLine("Term_BackgroundAlarm=" & CStr(.BackgroundAlarm))
                    FileWriter.WriteLine("Term_ShowVersion=" & CStr(.ShowVersion))
                    FileWriter.WriteLine("Term_EnaPWM=" & CStr(.EnaPWM))
                    FileWriter.WriteLine("Term_WriteModeModbus=" & CStr(.WriteModeModbus))
                    FileWriter.WriteLine("Term_LedAlarm=" & CStr(.LedAlarm))
                    FileWriter.WriteLine("Term_Dac_Ena=" & CStr(.Dac_Ena))
                    FileWriter.WriteLine("Term_PipeHex=" & CStr(.PipeHex))
                    FileWriter.WriteLine("Term_AD7730_Polar=" & CStr(.AD7730_Polar))
                    FileWriter.WriteLine("Term_TimePID=" & CStr(.TimePID))
                    FileWriter.WriteLine("Term_DisplayRemoto=" & CStr(.DisplayRemoto))
                    FileWriter.WriteLine("Term_RemoteControl=" & CStr(.RemoteControl))
                    FileWriter.WriteLine("Term_CambioPaginaProgressivo=" & CStr(.CambioPaginaProgressivo))
                    FileWriter.WriteLine("Term_EnaEthernet=" & CStr(.EnaEthernet))
                    FileWriter.WriteLine("Term_AlarmKeys=" & CStr(.AlarmKeys))
                    ' The key text contains the parentheses literally: Term_EnaMotorePasso(0)= and
                    ' Term_EnaMotorePasso(1)=.
                    FileWriter.WriteLine("Term_EnaMotorePasso(0)=" & CStr(.EnaMotorePasso(0)))
                    FileWriter.WriteLine("Term_EnaMotorePasso(1)=" & CStr(.EnaMotorePasso(1)))
                    FileWriter.WriteLine("Term_Ena_Modem_Telit=" & CStr(.Ena_Modem_Telit))
                    FileWriter.WriteLine("Term_Ena_Inp_Filters=" & CStr(.Ena_Inp_Filters))

                    FileWriter.WriteLine("Term_LocalAlarmAddr=" & CStr(.LocalAlarmAddr))
                    FileWriter.WriteLine("Term_StoricoAllarmi=" & CStr(.StoricoAllarmi))

                    FileWriter.WriteLine("Term_IniWrDataEnable=" & CStr(.IniWrDataEnable))
                    FileWriter.WriteLine("Term_FinWrDataEnable=" & CStr(.FinWrDataEnable))

                    FileWriter.WriteLine("Term_Espansioni=" & CStr(.Espansioni))

                    ' Four entries each for Pipe_0 and Pipe_1, indexed 0 to 3.
                    For ih As Byte = 0 To 3

                        FileWriter.WriteLine("Term_Pipe_0_" & ih.ToString & "=" & .Pipe_0(ih))
                        FileWriter.WriteLine("Term_Pipe_1_" & ih.ToString & "=" & .Pipe_1(ih))

                    Next

                    FileWriter.WriteLine("Term_FlgDisplay=" & CStr(.FlgDisplay))
                    FileWriter.WriteLine("Term_FlgIndoor=" & CStr(.FlgIndoor))
                    FileWriter.WriteLine("Term_FlgOutdoor=" & CStr(.FlgOutdoor))

                    FileWriter.WriteLine("Term_ProtoETH=" & CStr(.ProtoETH))
                    FileWriter.WriteLine("Term_ProtoCan=" & CStr(.ProtoCan))
                    FileWriter.WriteLine("Term_BaudCan=" & CStr(.BaudCan))
                    FileWriter.WriteLine("Term_Guard_Time=" & CStr(.Guard_Time))
                    FileWriter.WriteLine("Term_Life_Time=" & CStr(.Life_Time))
                    FileWriter.WriteLine("Term_Sync_Num=" & CStr(.Sync_Num))
                    FileWriter.WriteLine("Term_Time_Update=" & CStr(.Time_Update))
                    FileWriter.WriteLine("Term_Time_Monitor=" & CStr(.Time_Monitor))
                    FileWriter.WriteLine("Term_Can_T_Recover=" & CStr(.Can_T_Recover))
                    FileWriter.WriteLine("Term_Velocita=" & CStr(.VelocitaScrittura))

                    ' Four timing values for each of ports 0 to 5.
                    For ih As Byte = 0 To 5

                        FileWriter.WriteLine("Term_Com_T_RecoverCOM_" & ih.ToString & "=" & .Com_T_Recover(ih))
                        FileWriter.WriteLine("TimerVarExtCOM_" & ih.ToString & "=" & .TimerVarExtCOM(ih))
                        FileWriter.WriteLine("Master_Delay_COM_" & ih.ToString & "=" & .Master_Delay(ih))
                        FileWriter.WriteLine("Slave_Delay_COM_" & ih.ToString & "=" & .Slave_Delay(ih))

                    Next

                    ' Element 6 of TimerVarExtCOM, past the six COM entries written above, is
                    ' stored under the CAN key.
                    FileWriter.WriteLine("TimerVarExtCAN_0=" & .TimerVarExtCOM(6))

                    FileWriter.WriteLine("Term_TimePWD=" & CStr(.TimePWD))
                    FileWriter.WriteLine("Term_ModePLCTerm=" & CStr(.ModePLCTerm))
                    FileWriter.WriteLine("Term_Ena_RTC=" & CStr(.Ena_RTC))
                    FileWriter.WriteLine("Term_Ena_ANA=" & CStr(.Ena_ANA))
                    FileWriter.WriteLine("Term_Ena_WeekProgs=" & CStr(.Ena_WeekProgs))
                    FileWriter.WriteLine("Term_Flg_Block_Simb=" & CStr(.Flg_Block_Simb))
                    FileWriter.WriteLine("Term_StepSimul=" & CStr(.StepSimul))

                    ' ConfigSerialInp is written as it is, followed by a timing and a number value
                    ' for each of six serial inputs.
                    FileWriter.WriteLine("Term_ConfigSerialInp=" & .ConfigSerialInp)

                    For ih As Integer = 0 To 5

                        FileWriter.WriteLine("Term_SerInpTim_" & ih.ToString & "=" & CStr(.SerInpTim(ih)))
                        FileWriter.WriteLine("Term_SerInpNum_" & ih.ToString & "=" & CStr(.SerInpNum(ih)))

                    Next

                    ' Three FIFO entries, each with a data and a size key.
                    For ih As Byte = 0 To 2

                        FileWriter.WriteLine("Term_FIFO_Data_" & ih.ToString & "=" & .FIFO_Data(ih))
                        FileWriter.WriteLine("Term_FIFO_Size_" & ih.ToString & "=" & .FIFO_Size(ih))

                    Next

                    ' The IP address is written as four separate parts, index 0 to 3.
                    FileWriter.WriteLine("Term_Ip_Addr_0=" & .IP_Addr(0))
                    FileWriter.WriteLine("Term_Ip_Addr_1=" & .IP_Addr(1))
                    FileWriter.WriteLine("Term_Ip_Addr_2=" & .IP_Addr(2))
                    FileWriter.WriteLine("Term_Ip_Addr_3=" & .IP_Addr(3))

                    FileWriter.WriteLine("Term_Ip_Port=" & .IP_Port)
                    FileWriter.WriteLine("Term_TimeResetEth=" & .TimeResetEth)

                    FileWriter.WriteLine("Term_StartLogAddr=" & CStr(.StartLogAddr))

                    FileWriter.WriteLine("Term_KS_552=" & CStr(.KS_552))

                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine("[Filtri]")

                    'Salvataggio filtri
                    For ih As Integer = 0 To .SetFiltri.Count - 1
                        'Salvataggio FIlter
                        If Terminale.CanOpen Then

                            ' With CanOpen, filters go sixteen to a line and the key names the
                            ' index range. The group starting at ih 16 is Term_SetFil_0016:0031=,
                            ' followed by sixteen values padded to at least three digits and each
                            ' followed by a comma, so 5 becomes 005,. SetFiltri.Count must be a
                            ' multiple of 16 here, or ih + jh runs past the last element and the
                            ' exception reaches Catch.
                            Dim StrSalva As String = "Term_SetFil_" & ih.ToString.PadLeft(4, "0") & ":" & (ih + 15).ToString.PadLeft(4, "0") & "="

                            For jh As Integer = 0 To 15

                                StrSalva &= .SetFiltri(ih + jh).ToString.PadLeft(3, "0") & ","

                            Next

                            FileWriter.WriteLine(StrSalva)

                            ' Adding 15 here plus the 1 added by Next steps ih by 16, so groups
                            ' start at 0, 16, 32 and so on. The loop's end bound was fixed when
                            ' the For began.
                            ih += 15

                        Else

                            ' Without CanOpen each filter gets its own line, e.g. Term_SetFil_3=.
                            FileWriter.WriteLine("Term_SetFil_" & ih.ToString & "=" & .SetFiltri(ih))

                        End If 'If Terminale.CanOpen Then 'Salvataggio FIlter

                    Next

                    'Salvataggio timers
                    FileWriter.WriteLine(String.Empty)
                    ' Timers, and counters after them, have no count line; they are written as one
                    ' key per element, indexed from 0.
                    FileWriter.WriteLine("[Timer]")

                    For ih As Integer = 0 To .SetTimer.Count - 1
                        'Salvataggio setTimer
                        FileWriter.WriteLine("Term_SetTim_" & ih.ToString & "=" & .SetTimer(ih))

                    Next

                    'Salvataggio counters
                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine("[Counter]")

                    For ih As Integer = 0 To .SetCounter.Count - 1
                        'Salvataggio Counter
                        FileWriter.WriteLine("Term_SetCnt_" & ih.ToString & "=" & .SetCounter(ih))

                    Next

                    'Salvataggio nomi Font
                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine("[SetFonts]")

                    ' Unlike timers and counters, fonts get a NUM_FONTS count before their
                    ' entries.
                    FileWriter.WriteLine("NUM_FONTS=" & .SetFonts.Count)

                    For ih As Integer = 0 To .SetFonts.Count - 1

                        FileWriter.WriteLine("Term_SetFont_" & ih.ToString & "=" & .SetFonts(ih))

                    Next

                End With

                ' Salva_VarExt_VarConfig_Nodi runs after this blank line and before the
                ' [Espansioni] header, while FileWriter is still open.
                FileWriter.WriteLine(String.Empty)
                'Variabili esterne e config x nodi
                Salva_VarExt_VarConfig_Nodi()

                'Salvataggio Espansioni
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[Espansioni]")
                ' Each expansion gives three keys Expa_n_..., with n counting from 0.
                FileWriter.WriteLine("NUM_EXPA=" & Espansioni.Count)

                Contatore = 0

                For Each Espansione As StrutturaEspansioni In Espansioni

                    FileWriter.WriteLine("Expa_" & Contatore & "_TypeExpa=" & Espansione.TypeExpa)
                    FileWriter.WriteLine("Expa_" & Contatore & "_DataAnalog=" & Espansione.DataAnalog)
                    FileWriter.WriteLine("Expa_" & Contatore & "_EnaExpa=" & CStr(Espansione.EnaExpa))
                    Contatore += 1

                Next

                'Salvataggio Languages
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[Lingue]")

                ' NUM_LINGUE, then one Lingua_n key per language, read by index Contatore.
                FileWriter.WriteLine("NUM_LINGUE=" & Lingue.Count)

                Contatore = 0

                For Each Lingua As String In Lingue

                    FileWriter.WriteLine("Lingua_" & Contatore & "=" & Lingue(Contatore))
                    Contatore += 1

                Next

                'Variabili debugger
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[Variabili Debugger]")
                ' Debug variables: a count, then address, type and size for each entry.
                FileWriter.WriteLine("NUM_VAR_DEBUG=" & ElencoDebug.Count)

                Contatore = 0

                For Each VariabiliDebug As StrutturaVarDebug In ElencoDebug

                    FileWriter.WriteLine("VarDebug_" & Contatore & "_Indirizzo=" & VariabiliDebug.Indirizzo)
                    FileWriter.WriteLine("VarDebug_" & Contatore & "_Tipo=" & VariabiliDebug.Tipo)
                    FileWriter.WriteLine("VarDebug_" & Contatore & "_Dimensione=" & VariabiliDebug.Dimensione)
                    Contatore += 1

                Next

                'Salvataggio canali PID
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[CanaliPID]")
                FileWriter.WriteLine("NUM_CH_PID=" & CanaliPID.Count)

                Contatore = 0

                For Each CanalePID As StrutturaCanalePID In CanaliPID

                    FileWriter.WriteLine("ChPID_" & Contatore & "_EnaChPid=" & CanalePID.EnaChPid)
                    FileWriter.WriteLine("ChPID_" & Contatore & "_RegTemp=" & CanalePID.RegTemp)
                    FileWriter.WriteLine("ChPID_" & Contatore & "_EnaActDAC=" & CanalePID.EnaActDAC)

                    For ih As Integer = 0 To 8

                        ' Nine fields per PID channel. The key as written has a space before the
                        ' equals sign, e.g. ChPID_0_Field_3 =value.
                        FileWriter.WriteLine("ChPID_" & Contatore & "_Field_" & ih.ToString & " =" & CanalePID.Field(ih))

                    Next 'For ih As Integer = 0 To 8

                    Contatore += 1

                Next

                'Salvataggio Encoders
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[Encoders]")
                FileWriter.WriteLine("NUM_ENCODERS=" & Encoders.Count)

                Contatore = 0

                For Each Encoder As StrutturaEncoders In Encoders

                    FileWriter.WriteLine("ChEnco_" & Contatore & "_EnaChEnco=" & CStr(Encoder.EnaChEnco))
                    FileWriter.WriteLine("ChEnco_" & Contatore & "_MonoBidi=" & CStr(Encoder.MonoBidi))

                    For ih As Integer = 0 To 1

                        ' Two fields per encoder, with the same space before the equals sign, e.g.
                        ' ChEnco_1_Field_0 =value.
                        FileWriter.WriteLine("ChEnco_" & Contatore & "_Field_" & ih.ToString & " =" & Encoder.Field(ih))

                    Next 'For ih As Integer = 0 To 1

                    Contatore += 1

                Next

                'Salvataggio WeekProgs
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[WeekProgs]")
                FileWriter.WriteLine("NUM_WEEKPROGS=" & WeekProgs.Count)

                Contatore = 0

                For Each WeekProg As StrutturaWeekProg In WeekProgs

                    FileWriter.WriteLine("WeekProg_" & Contatore & "_EnaWeekProg=" & CStr(WeekProg.EnaWeekProg))
                    FileWriter.WriteLine("WeekProg_" & Contatore & "_OraIniziale=" & WeekProg.OraIniziale)
                    FileWriter.WriteLine("WeekProg_" & Contatore & "_OraFinale=" & WeekProg.OraFinale)
                    FileWriter.WriteLine("WeekProg_" & Contatore & "_Dow=" & WeekProg.Dow)
                    Contatore += 1

                Next

                'Salvataggio Logs
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("[Logs]")
                ' Each log has five fixed keys, then one key per title with a four-digit index,
                ' e.g. Log_2_Log_Titles_0010 for title 10. There is no title count line.
                FileWriter.WriteLine("NUM_LOGS=" & Logs.Count)

                Contatore = 0

                For Each Log As StrutturaLog In Logs

                    FileWriter.WriteLine("Log_" & Contatore & "_Log_Start=" & Log.Log_Start)
                    FileWriter.WriteLine("Log_" & Contatore & "_Log_Stop=" & Log.Log_Stop)
                    FileWriter.WriteLine("Log_" & Contatore & "_Log_Time=" & Log.Log_Time)
                    FileWriter.WriteLine("Log_" & Contatore & "_Log_Dim=" & Log.Log_Dim)
                    FileWriter.WriteLine("Log_" & Contatore & "_Log_In_Flash=" & CStr(Log.Log_In_Flash))

                    For ih As Integer = 0 To Log.Log_Titles.Count - 1

                        FileWriter.WriteLine("Log_" & Contatore & "_Log_Titles_" & ih.ToString.PadLeft(4, "0") & "=" & Log.Log_Titles(ih))

                    Next

                    Contatore += 1

                Next

                'Salvataggio tabelle movt
                SalvaTabelleMOVT()

                'Salvataggio tabelle HTML
                SalvaTabelleHTML()

                ' SalvaTabelleMOVT, SalvaTabelleHTML and SalvaSimulInput run in this order between
                ' the logs and the pages, so anything they write lands at that point in the file.
                SalvaSimulInput() 'Salvataggio simulazione input

                ' A display of NONE, in any letter case, skips pages, alarms, variables and the
                ' image list entirely.
                If Terminale.Display.ToUpper <> "NONE" Then

                    ' TEXT uses the text page and alarm lists; any other display value uses the
                    ' graphic lists. Each page is saved by its IdPagina and each alarm by its
                    ' IdAllarme.
                    If Terminale.Display.ToUpper = "TEXT" Then

                        ' In both branches all pages are saved before any alarm.
                        For Each BasePaginaText As StrutturaPaginaText In PaginaText

                            SalvaPagina(BasePaginaText.IdPagina)

                        Next

                        For Each BaseAllarmeText As StrutturaAllarmeText In AllarmeText

                            SalvaAllarme(BaseAllarmeText.IdAllarme)

                        Next

                    Else

                        For Each PaginaGrafica As StrutturaPaginaGrafica In PaginaGraph

                            SalvaPagina(PaginaGrafica.IdPagina)

                        Next

                        For Each AllarmeGrafico As StrutturaAllarmeGrafico In AllarmeGraph

                            SalvaAllarme(AllarmeGrafico.IdAllarme)

                        Next

                    End If 'If Terminale.Display.ToUpper = "TEXT" Then

                    'Salvataggio variabili
                    For Each BaseVariabile As StrutturaVariabile In ElencoVariabili

                        FileWriter.WriteLine(String.Empty)
                        ' Each variable gets its own [Variabile_id] section, and every key repeats
                        ' the IdVar, e.g. Var_12_Nome= for IdVar 12.
                        FileWriter.WriteLine("[Variabile_" & BaseVariabile.IdVar & "]")
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Nome=" & BaseVariabile.Nome)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_TipoVar=" & BaseVariabile.TipoVar)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Descrizione=" & BaseVariabile.Descrizione)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_AreaVar=" & BaseVariabile.AreaVar)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_IndirizzoVar=" & BaseVariabile.IndirizzoVar)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Minimo=" & BaseVariabile.Minimo)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Massimo=" & BaseVariabile.Massimo)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ComPort=" & BaseVariabile.ComPort)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_IndStrumento=" & BaseVariabile.IndStrumento)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_IndPLC=" & BaseVariabile.IndPLC)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Dimensione=" & BaseVariabile.Dimensione)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_CifreIntere=" & BaseVariabile.CifreIntere)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_CifreDecimali=" & BaseVariabile.CifreDecimali)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Bit_Index=" & BaseVariabile.Bit_Index)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_UpdateTime=" & BaseVariabile.UpdateTime)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Num_Curve=" & BaseVariabile.Num_Curve)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Num_Ref=" & BaseVariabile.Num_Ref)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_DivAsseX=" & BaseVariabile.DivAsseX)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_DivAsseY=" & BaseVariabile.DivAsseY)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Ref_0=" & BaseVariabile.Ref_0)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Ref_1=" & BaseVariabile.Ref_1)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ENA=" & CStr(BaseVariabile.ENA))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_RFS=" & CStr(BaseVariabile.RFS))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_INIBIT=" & CStr(BaseVariabile.INIBIT))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_PWD=" & CStr(BaseVariabile.PWD))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_REMOTE=" & CStr(BaseVariabile.REMOTE))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_RIC=" & CStr(BaseVariabile.RIC))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_SWAP=" & CStr(BaseVariabile.SWAP))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_IMM=" & CStr(BaseVariabile.IMM))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_OMR_HEX=" & CStr(BaseVariabile.OMR_HEX))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_HIDDEN=" & CStr(BaseVariabile.HIDDEN))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_INDEX=" & CStr(BaseVariabile.INDEX))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ENG=" & CStr(BaseVariabile.ENG))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_SCALE=" & CStr(BaseVariabile.SCALE))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_IndIndice=" & BaseVariabile.IndIndice)
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_NumElementi=" & BaseVariabile.NumElementi)

                        ' The X, Y and Z engineering values are written only when ENG is set or
                        ' the type is MOVING_OBJ; otherwise no ValEng keys exist for that
                        ' variable.
                        If BaseVariabile.ENG OrElse BaseVariabile.TipoVar = "MOVING_OBJ" Then

                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ValEngX=" & BaseVariabile.ValEngX)
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ValEngY=" & BaseVariabile.ValEngY)
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ValEngZ=" & BaseVariabile.ValEngZ)

                        End If 'If BaseVariabile.ENG Then

                        ' Same rule for the four scale values: SCALE set or type MOVING_OBJ.
                        If BaseVariabile.SCALE OrElse BaseVariabile.TipoVar = "MOVING_OBJ" Then

                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ScaleValZero=" & BaseVariabile.ScaleValZero)
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ScaleValRef=" & BaseVariabile.ScaleValRef)
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ScaleBitZero=" & BaseVariabile.ScaleBitZero)
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ScaleBitRef=" & BaseVariabile.ScaleBitRef)

                        End If 'If BaseVariabile.SCALE Then

                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_NormInv=" & CStr(BaseVariabile.NormInv))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_DecHex=" & CStr(BaseVariabile.DecHex))
                        FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Obj2D3D=" & CStr(BaseVariabile.Obj2D3D))

                        ' Image lists are written only for a GRAPHIC display, each as a count
                        ' followed by that many values. An ElencoImmaginiV of length 3 gives
                        ' _NumObjV=3 and _ValObjV0 to _ValObjV2.
                        If Terminale.Display = "GRAPHIC" Then

                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_NumObjV=" & BaseVariabile.ElencoImmaginiV.Length)

                            For ih As Integer = 0 To BaseVariabile.ElencoImmaginiV.Length - 1

                                FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ValObjV" & ih.ToString & "=" & BaseVariabile.ElencoImmaginiV(ih))

                            Next

                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_NumObjF=" & BaseVariabile.ElencoImmaginiF.Length)

                            For ih As Integer = 0 To BaseVariabile.ElencoImmaginiF.Length - 1

                                FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_ValObjF" & ih.ToString & "=" & BaseVariabile.ElencoImmaginiF(ih))

                            Next 'For ih As Integer = 0 To BaseVariabile.ElencoImmaginiF.Length - 1

                        End If 'If Terminale.Display = "GRAPHIC" Then

                        ' For each language index jh, the V strings and then the F strings are
                        ' written, each as a count followed by indexed values, e.g.
                        ' Var_12_Lingua_1_ValStrV0.
                        For jh As Integer = 0 To BaseVariabile.LingueStr.Count - 1
                            'Salvataggio V
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Lingua_" & jh & "_NumStrV=" & BaseVariabile.LingueStr(jh).ElencoStringheV.Length)

                            For ih As Integer = 0 To BaseVariabile.LingueStr(jh).ElencoStringheV.Length - 1

                                FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Lingua_" & jh & "_ValStrV" & ih.ToString & "=" & BaseVariabile.LingueStr(jh).ElencoStringheV(ih))

                            Next 'For ih As Integer = 0 To BaseVariabile.LingueStr(jh).ElencoStringheV.Length - 1

                            'Salvataggio F
                            FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Lingua_" & jh & "_NumStrF=" & BaseVariabile.LingueStr(jh).ElencoStringheF.Length)

                            For ih As Integer = 0 To BaseVariabile.LingueStr(jh).ElencoStringheF.Length - 1

                                FileWriter.WriteLine("Var_" & BaseVariabile.IdVar & "_Lingua_" & jh & "_ValStrF" & ih.ToString & "=" & BaseVariabile.LingueStr(jh).ElencoStringheF(ih))

                            Next 'For ih As Integer = 0 To BaseVariabile.LingueStr(jh).ElencoStringheF.Length - 1

                        Next

                    Next 'For Each BaseVariabile As StrutturaVariabile In ElencoVariabili

                    ' The image list section exists only for a GRAPHIC display, with one
                    ' ImgGrafica_n key per image and no count line.
                    If Terminale.Display = "GRAPHIC" Then

                        FileWriter.WriteLine(String.Empty)
                        FileWriter.WriteLine("[Lista Immagini]")

                        For ih As Integer = 0 To ImgGrafica.Count - 1

                            FileWriter.WriteLine("ImgGrafica_" & ih.ToString & "=" & ImgGrafica(ih))

                        Next 'For ih As Integer = 0 To ImgGrafica.Count - 1

                    End If 'If Terminale.Display = "GRAPHIC" Then

                End If 'If Terminale.Display.ToUpper <> "NONE" Then

                FileWriter.WriteLine(String.Empty)

                ' Terminale.Plc here is the value set at the start of the terminal section when
                ' option 13 is on.
                If Terminale.Plc Then 'Salvataggio PLC

                    ' Programmazione True writes ladder networks and function blocks; False writes
                    ' the instruction list instead.
                    If Terminale.Programmazione Then 'Programmazione Ladder

                        ' When Network is Nothing, neither the [Ladder] header nor any network is
                        ' written.
                        If Network IsNot Nothing Then

                            FileWriter.WriteLine("[Ladder]")

                            For Each BaseNetwork As StrutturaNetwork In Network

                                FileWriter.WriteLine(String.Empty)
                                ' Each network is preceded by a blank line and passed to
                                ' SalvaNetwork while FileWriter is open.
                                SalvaNetwork(BaseNetwork)

                            Next 'For Each BaseNetwork As StrutturaNetwork In Network

                        End If 'If Network IsNot Nothing Then

                        ' The same holds for FunctionBlock: when it is Nothing the whole
                        ' [FunctionBlock] part is left out.
                        If FunctionBlock IsNot Nothing Then

                            FileWriter.WriteLine(String.Empty)
                            FileWriter.WriteLine("[FunctionBlock]")

                            For Each BaseFunctionBlock As StrutturaFunctionBlock In FunctionBlock

                                FileWriter.WriteLine(String.Empty)
                                SalvaFunctionBlock(BaseFunctionBlock)

                            Next 'For Each BaseFunctionBlock As StrutturaFunctionBlock In FunctionBlock

                        End If 'If FunctionBlock IsNot Nothing Then

                    Else

                        ' The instruction list is copied line by line from the editor text box,
                        ' unchanged, between a start marker and an end marker.
                        FileWriter.WriteLine("[Lista Istruzioni]")

                        For Each Riga As String In MDIMain.rtbListaIstruzioni.Lines

                            FileWriter.WriteLine(Riga)
                        Next

                        ' The end marker is written even when the box is empty, so the section is
                        ' closed in every case of this branch.
                        FileWriter.WriteLine("[End Lista Istruzioni]")

                    End If 'If Terminale.Programmazione Then 'Programmazione Ladder

                    ' The symbolic editor is saved after either kind of program, with "=" as
                    ' argument.
                    SalvaEditorSimbolico("=") 'Salvataggio editor simbolico

                End If 'If Terminale.Plc Then 'Salvataggio PLC
                ' The title bar shows the application title, plus the project path when FileName
                ' is not empty.
                MDIMain.Text = My.Application.Info.Title & If(FileName = String.Empty, String.Empty, " : " & FileName)

                ' Closing flushes the writer and releases TmpSave.ker, which the copy below reads.
                ' The Finally block then still finds FileWriter set and calls Close again.
                FileWriter.Close()

                ' A NomeFile containing \Resources\FileUndo\TmpUndo receives the copy itself; any
                ' other save goes to FileName. For a snapshot to another path, FileName was not
                ' changed above, so the copy goes to the project's current file.
                If Not NomeFile.Contains("\Resources\FileUndo\TmpUndo") Then

                    ' File.Copy without its overwrite flag throws when the destination exists, so
                    ' the old file is deleted first.
                    If System.IO.File.Exists(FileName) = True Then System.IO.File.Delete(FileName)
                    System.IO.File.Copy(WorkDirectory & "\Resources\TmpSave.ker", FileName)

                Else

                    ' The undo path is replaced the same way, delete first and then copy.
                    If System.IO.File.Exists(NomeFile) Then System.IO.File.Delete(NomeFile)
                    System.IO.File.Copy(WorkDirectory & "\Resources\TmpSave.ker", NomeFile)

                End If 'If Not NomeFile.Contains("\Resources\FileUndo\TmpUndo") Then

                If Not FlgSaltaNome Then
                    ' Only a real save clears FlgEditPrj; a snapshot leaves it as it was.
                    FlgEditPrj = False
                End If

            End If 'If Risposta = Windows.Forms.DialogResult.OK Or System.IO.File.Exists(NomeFile) Then


        Catch ex As Exception

            ' Any exception from the dialog, the writing or the copy ends here. The message is
            ' shown under title text 112 from ResourcesLang, and the current project name and
            ' debug list name are dropped.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileName = String.Empty
            NomeElencoVarDebug = String.Empty
            ' With FileName just cleared, this leaves only the application title.
            MDIMain.Text = My.Application.Info.Title & If(FileName = String.Empty, String.Empty, " : " & FileName)

        Finally

            ' After every call, whether it succeeds, is cancelled or fails, option 13 sets Plc and
            ' CanOpen to the saved values unless ModePLCTerm is True, which turns both off. For
            ' example, SavePLC True with ModePLCTerm True gives Plc False.
            If Terminale.Opzioni(13) Then
                Terminale.Plc = Not Terminale.ModePLCTerm AndAlso SavePLC
                Terminale.CanOpen = Not Terminale.ModePLCTerm AndAlso SaveCAN
            End If 'If Terminale.Opzioni(13) Then 'PLC e CanOpen

            ' Closes a writer left open when an exception cut the writing short.
            If FileWriter IsNot Nothing Then FileWriter.Close()
            ' Clearing the field leaves the module with no writer between saves, the same state
            ' the method starts from.
            FileWriter = Nothing
            ' An undo snapshot (FlgSaltaNome) leaves the toolbox as it is, so Replace all keeps its texts and scope.
            If Not FlgSaltaNome Then MDIMain.AggiornaTestiGroupCasellaStrumenti()

        End Try 'Try

    End Sub

End Module
