' Loads the project's setting lists and the ladder function catalogue from two .cfg files under
' WorkDirectory\Resources. It also resets the module's communication, mail and web-page variables
' to defaults and keeps main-window state in step with the current Terminale. Both readers are
' small state machines: a byte counter moves through bracketed section headers line by line and
' stops when its last section ends. On an exception inside the loop, each reader shows the message
' and closes, leaving the shared collections with what was read so far. LeggiFunzioniLadder and
' Impostazione_Indirizzi both depend on Terminale.LadderInterpretato, so that flag must be set
' before they run. Option Compare Text makes the = and <> string tests case-insensitive, while
' String.Contains stays ordinal and case-sensitive.
Option Compare Text

Partial Module Funzioni_Programma

    ''' <summary>
    ''' Rebuilds the display group heading from "Display : " and the terminal name, then adds "
    ''' {VersDlc}" only when VersDlc is non-empty, an optional bracketed mode label, and " -
    ''' Descrizione" only when the description is non-empty. For example, name T1, VersDlc 3, option
    ''' off and no description give "Display : T1 {3}".
    ''' </summary>
    Public Sub AggiornaNomeVersioneDescrizione()

        ' With this option set, the heading also gets a bracketed label: the ResourcesLang(1112)
        ' text when ModePLCTerm is true, otherwise the literal PLC.
        If Terminale.Opzioni(13) Then
            MDIMain.GroupDisplay.ValuesPrimary.Heading = "Display : " & Terminale.Nome & (If(VersDlc Is Nothing OrElse VersDlc = String.Empty, String.Empty, " {" & VersDlc & "}")) & " [" & (If(Terminale.ModePLCTerm, ResourcesLang(1112), "PLC")) & "] "
        Else
            MDIMain.GroupDisplay.ValuesPrimary.Heading = "Display : " & Terminale.Nome & (If(VersDlc Is Nothing OrElse VersDlc = String.Empty, String.Empty, " {" & VersDlc & "}"))
        End If
        ' This is appended after either branch. In VB a Nothing description also compares equal to
        ' String.Empty, so it adds no suffix.
        MDIMain.GroupDisplay.ValuesPrimary.Heading &= If(Terminale.Descrizione = String.Empty, String.Empty, " - " & Terminale.Descrizione)
    End Sub

    ''' <summary>
    ''' Shows and enables these menu and toolbar items only when VERSIONE_PROGRAMMA is 0; any other
    ''' value hides them. In each line the first = assigns and the second compares.
    ''' </summary>
    Private Sub VisualizzazioneReer() '*********************************************************************************************************************
        MDIMain.rbRemoto.Visible = VERSIONE_PROGRAMMA = 0
        MDIMain.tsmLeggiEEprom.Visible = VERSIONE_PROGRAMMA = 0
        MDIMain.tsmLeggiEEprom.Enabled = VERSIONE_PROGRAMMA = 0
        MDIMain.tsmScriviEEprom.Visible = VERSIONE_PROGRAMMA = 0
        MDIMain.tsmScriviEEprom.Enabled = VERSIONE_PROGRAMMA = 0
        MDIMain.ToolStripSeparator10.Visible = VERSIONE_PROGRAMMA = 0
        MDIMain.tsmLink.Visible = VERSIONE_PROGRAMMA = 0
        MDIMain.tsbAutoLink.Visible = VERSIONE_PROGRAMMA = 0
        MDIMain.tsbRimuoviLink.Visible = VERSIONE_PROGRAMMA = 0
    End Sub

    ''' <summary>
    ''' Sets the base address of each memory area. The interpreted-ladder layout is the standard one
    ''' shifted up by exactly 10000, so the spacing between areas is the same in both. For example,
    ''' KEYS_ADDR sits 200 above SYS_ADDR: 15200 against 15000, or 25200 against 25000.
    ''' </summary>
    Private Sub Impostazione_Indirizzi() '*******************************************************************************************************************
        INP_ADDR = If(Terminale.LadderInterpretato, 20000, 10000)
        OUT_ADDR = If(Terminale.LadderInterpretato, 21000, 11000)
        FLAG_ADDR = If(Terminale.LadderInterpretato, 22000, 12000)
        TIM_ADDR = If(Terminale.LadderInterpretato, 23000, 13000)
        CNT_ADDR = If(Terminale.LadderInterpretato, 24000, 14000)
        SYS_ADDR = If(Terminale.LadderInterpretato, 25000, 15000)
        KEYS_ADDR = If(Terminale.LadderInterpretato, 25200, 15200)
        LEDS_ADDR = If(Terminale.LadderInterpretato, 25400, 15400)
        TIMS_STATUS_ADDR = If(Terminale.LadderInterpretato, 25600, 15600)
        CNT_STATUS_ADDR = If(Terminale.LadderInterpretato, 25800, 15800)
        BP_ADDRESS = If(Terminale.LadderInterpretato, 28000, 18000)
        ACCU_ADDR = If(Terminale.LadderInterpretato, 28020, 18020)
    End Sub

    ''' <summary>
    ''' Fills ElencoTipiExpa, ElencoNodi, ElencoTipiVar and ElencoMacro from Settings.cfg. If the
    ''' file is missing, it shows an error and returns before the collections are recreated, so any
    ''' previous contents stay in place.
    ''' </summary>
    Public Sub LeggiSettaggiPrj() '************************************************************************************************************************
        Dim Num_Sezione As Byte = 0
        If Not IO.File.Exists(WorkDirectory & "\Resources\Settings.cfg") Then
            MessageBox.Show(ResourcesLang(109) & WorkDirectory & "\Resources\Settings.cfg " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim Reader As New IO.StreamReader(WorkDirectory & "\Resources\Settings.cfg", System.Text.Encoding.UTF8)
        Try
            ' The collections are replaced before reading, so a successful call never mixes in
            ' entries from an earlier load.
            ElencoTipiExpa = New Dictionary(Of String, String)
            ElencoNodi = New List(Of String)
            ElencoTipiVar = New List(Of String)
            ElencoMacro = New List(Of String)
            ElencoTipiExpa.Clear()
            ElencoNodi.Clear()
            ElencoTipiVar.Clear()
            ElencoMacro.Clear()
            ' Num_Sezione runs from 0 to 5. State 0 skips everything up to [TypeExpa], states 1 to
            ' 4 read the sections in the fixed order TypeExpa, TypeNode, TypeVar, TypeMacro, and 5
            ' ends the loop. A section placed out of that order is not recognised.
            While Not Reader.EndOfStream And Num_Sezione < 5
                Dim Buff As String = Reader.ReadLine
                ' Blank lines are skipped in every section, so they never change state or add
                ' entries.
                If Buff.Length > 0 Then
                    Select Case Num_Sezione
                        Case 0
                            If Buff.Contains("[TypeExpa]") Then Num_Sezione = 1
                        Case 1
                            ' The line is split at the first =, so "A=B=C" stores key A with value
                            ' B=C. A line with no =, or with = in first position, adds nothing. A
                            ' repeated key makes Dictionary.Add throw, which ends the read through
                            ' the Catch.
                            Dim pos As Integer = Buff.IndexOf("=")
                            If Buff.Contains("[TypeNode]") Then Num_Sezione = 2
                            If pos > 0 Then
                                ElencoTipiExpa.Add(Buff.Substring(0, pos), Buff.Substring(pos + 1))
                            End If
                        Case 2
                            If Buff.Contains("[TypeVar]") Then
                                Num_Sezione = 3
                            Else
                                If Buff <> String.Empty Then ElencoNodi.Add(Buff)
                            End If
                        Case 3
                            If Buff.Contains("[TypeMacro]") Then
                                Num_Sezione = 4
                            Else
                                If Buff <> String.Empty Then ElencoTipiVar.Add(Buff)
                            End If
                        Case 4
                            ' In the macro section, any line starting with [ closes the section
                            ' and the whole read. Other lines keep only the text from index 5 on,
                            ' so "abcdeXYZ" stores "XYZ".
                            If Buff.Substring(0, 1) <> "[" Then
                                ElencoMacro.Add(Buff.Substring(5))
                            Else
                                Num_Sezione = 5
                            End If
                    End Select
                End If
            End While
            Reader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds FunzioniLadder and IdFunzioni from Funzioni_Ladder.cfg, reading only the section that
    ''' matches Terminale.LadderInterpretato and stopping at the first line that starts with END.
    ''' Each Nome line opens a new entry, and every later key line fills a field of that latest
    ''' entry, so property lines must follow a Nome line.
    ''' </summary>
    Public Sub LeggiFunzioniLadder() '*************************************************************************************************************************
        Dim Num_Sezione As Byte = 0
        If Not IO.File.Exists(WorkDirectory & "\Resources\Funzioni_Ladder.cfg") Then
            MessageBox.Show(ResourcesLang(109) & WorkDirectory & "\Resources\Funzioni_Ladder.cfg " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim Reader As New IO.StreamReader(WorkDirectory & "\Resources\Funzioni_Ladder.cfg", System.Text.Encoding.UTF8)
        Try
            ' Id_Funzione counts Nome lines from zero, so each name in IdFunzioni maps to its own
            ' index in FunzioniLadder. For example, the third function read gets 2 and is
            ' FunzioniLadder(2).
            Dim Id_Funzione As Integer = 0
            IdFunzioni = New Dictionary(Of String, Integer)
            IdFunzioni.Clear()
            FunzioniLadder = New List(Of StrutturaFunzioniLadder)
            FunzioniLadder.Clear()
            While Not Reader.EndOfStream And Num_Sezione < 2
                Dim Buff As String = Reader.ReadLine
                If Buff.Length > 0 Then
                    Select Case Num_Sezione
                        Case 0
                            ' Lines before the matching header are ignored, including the header
                            ' of the other ladder kind.
                            If Terminale.LadderInterpretato Then
                                If Buff.Contains("[Ladder Interpretato]") Then Num_Sezione = 1
                            Else
                                If Buff.Contains("[Ladder Standard]") Then Num_Sezione = 1
                            End If
                        Case 1
                            Dim pos As Integer = Buff.IndexOf("=")
                            ' This is checked before the key is parsed, and Exit Select drops the
                            ' END line itself. The test looks at the first three characters after
                            ' trimming and, being Contains, is case-sensitive.
                            If Trim(Buff).Substring(0, 3).Contains("END") Then Num_Sezione = 2 : Exit Select
                            If pos > 0 Then
                                ' Key names are compared with =, which Option Compare Text makes
                                ' case-insensitive, so "nome" also starts a new function. Keys
                                ' matching none of the tests below are ignored.
                                Dim The_Id As String = Trim(Buff.Substring(0, pos))
                                If The_Id = "Nome" Then
                                    FunzioniLadder.Add(New StrutturaFunzioniLadder)
                                    FunzioniLadder(FunzioniLadder.Count - 1).Nome = Buff.Substring(pos + 1)
                                    ' A name repeated in the file makes IdFunzioni.Add throw,
                                    ' which stops the read through the Catch and keeps the entries
                                    ' gathered so far.
                                    IdFunzioni.Add(Buff.Substring(pos + 1), Id_Funzione)
                                    Id_Funzione += 1
                                Else
                                    If The_Id = "Num_Dati" Then
                                        ' CInt fails on non-numeric text, which also ends the read
                                        ' through the Catch.
                                        FunzioniLadder(FunzioniLadder.Count - 1).Num_Dati = CInt(Buff.Substring(pos + 1))
                                    Else
                                        If The_Id = "Refresh" Then
                                            FunzioniLadder(FunzioniLadder.Count - 1).Incondizionato = Check_True(Buff.Substring(pos + 1))
                                        Else
                                            If The_Id = "Operandi_0" Then
                                                ' Operandi_0 to Operandi_3 and Commento_0 to
                                                ' Commento_3 fill fixed slots 0 to 3 of the entry's
                                                ' arrays.
                                                FunzioniLadder(FunzioniLadder.Count - 1).Operandi(0) = Buff.Substring(pos + 1)
                                            Else
                                                If The_Id = "Operandi_1" Then
                                                    FunzioniLadder(FunzioniLadder.Count - 1).Operandi(1) = Buff.Substring(pos + 1)
                                                Else
                                                    If The_Id = "Operandi_2" Then
                                                        FunzioniLadder(FunzioniLadder.Count - 1).Operandi(2) = Buff.Substring(pos + 1)
                                                    Else
                                                        If The_Id = "Operandi_3" Then
                                                            FunzioniLadder(FunzioniLadder.Count - 1).Operandi(3) = Buff.Substring(pos + 1)
                                                        Else
                                                            If The_Id = "FlgUscita" Then
                                                                FunzioniLadder(FunzioniLadder.Count - 1).FlgUscita = Check_True(Buff.Substring(pos + 1))
                                                            Else
                                                                If The_Id = "GruppoIstruzioni" Then
                                                                    FunzioniLadder(FunzioniLadder.Count - 1).GruppoIstruzioni = CInt(Buff.Substring(pos + 1))
                                                                Else
                                                                    If The_Id = "Commento_0" Then
                                                                        FunzioniLadder(FunzioniLadder.Count - 1).Commento(0) = Buff.Substring(pos + 1)
                                                                    Else
                                                                        If The_Id = "Commento_1" Then
                                                                            FunzioniLadder(FunzioniLadder.Count - 1).Commento(1) = Buff.Substring(pos + 1)
                                                                        Else
                                                                            If The_Id = "Commento_2" Then
                                                                                FunzioniLadder(FunzioniLadder.Count - 1).Commento(2) = Buff.Substring(pos + 1)
                                                                            Else
                                                                                If The_Id = "Commento_3" Then
                                                                                    FunzioniLadder(FunzioniLadder.Count - 1).Commento(3) = Buff.Substring(pos + 1)
                                                                                Else
                                                                                    If The_Id = "Codice" Then
                                                                                        FunzioniLadder(FunzioniLadder.Count - 1).Codice = Buff.Substring(pos + 1)
                                                                                    Else
                                                                                        If The_Id = "DATALong" Then
                                                                                            FunzioniLadder(FunzioniLadder.Count - 1).DATALong = Check_True(Buff.Substring(pos + 1))
                                                                                        Else
                                                                                            If The_Id = "FlgAND" Then
                                                                                                FunzioniLadder(FunzioniLadder.Count - 1).FlgAND = Check_True(Buff.Substring(pos + 1))
                                                                                            Else
                                                                                                If The_Id = "Puntatori" Then
                                                                                                    FunzioniLadder(FunzioniLadder.Count - 1).Puntatori = Check_True(Buff.Substring(pos + 1))
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                End If
            End While
            Reader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Restores the project info, Wi-Fi, TCP, UDP, MQTT, GPRS, FTP, SMTP, mail message and web page
    ''' variables to their defaults. The loops set the minimum array sizes: two slots for the FTP,
    ''' script and SMTP arrays, 16 mail messages, 8 web pages and 48 HTML_Righe entries.
    ''' </summary>
    Public Sub PulisciVariabili()
        VersDlc = String.Empty
        InfoAzienda = String.Empty
        InfoStabilimento = String.Empty
        InfoProgetto = String.Empty
        InfoVersione = String.Empty
        InfoAutore = String.Empty
        InfoNote = String.Empty
        WiFi_Enable_WiFi = False
        WiFi_Enable_BLE = False
        WiFi_DATA = False
        WiFi_Mode = False
        WiFi_Safety = False
        WiFi_Pass = StrDup(40, "0"c)
        WiFi_IP = "192.168.1.120"
        WiFi_Mask = "255.255.255.0"
        WiFi_Gateway = "192.168.1.1"
        WiFi_DNS = "192.168.1.2"
        WiFi_Port = "80"
        WiFi_SSID = String.Empty
        WiFi_HostName = String.Empty
        WiFi_TCPserverTimeout = "0"
        TCP_Client_IP = "0.0.0.0"
        TCP_Client_Port = "0"
        TCP_Client_Device_Id = "0"
        TCP_Client_Plant_Id = String.Empty
        TCP_Client_Plant_Token = String.Empty
        TCP_Client_Cmd_Token = String.Empty
        UDP_Client_IP = "0.0.0.0"
        UDP_Client_Port = "0"
        UDP_Client_Config = "0"
        UDP_Client_Data_Addr = "0"
        UDP_Client_Data_Num = "0"
        MQTT_IP = "0.0.0.0"
        MQTT_Port = "0"
        MQTT_Client = String.Empty
        MQTT_AccessToken = String.Empty
        MQTT_Password = String.Empty
        MQTT_Topic = String.Empty
        MQTT_Subscribe = String.Empty
        MQTT_Request = String.Empty
        MQTT_Response = String.Empty
        MQTT_Timer = 0
        MQTT_TimeZone = "Europe/Rome"
        MQTT_KeepAlive = 60
        GPRS_APN = String.Empty
        APN_Authentication = False
        GPRS_Username = String.Empty
        GPRS_Password = String.Empty
        FTP_Port = "21"
        For I As Integer = 0 To 1
            FTP_Server(I) = String.Empty
            FTP_Username(I) = String.Empty
            FTP_Password(I) = String.Empty
            PathFileScript(I) = String.Empty
            NomeFileScript(I) = String.Empty
            SMTP_SERVER(I) = String.Empty
            SMTP_Username(I) = String.Empty
            SMTP_Password(I) = String.Empty
            FROM_Email_Addr(I) = String.Empty
            TO_Email_Addr(I) = String.Empty
            MAIL_SUBJECT(I) = String.Empty
            FTP_Authentication(I) = False
            SMTP_Authentication(I) = False
        Next
        For I As Integer = 0 To 15
            Msg_Mail_To(I) = String.Empty
            Msg_Mail_Subject(I) = String.Empty
            Msg_Mail_Text(I) = String.Empty
        Next
        NumTabHtml = 0
        For I As Integer = 0 To 7
            HTML_Titolo(I) = String.Empty
            HTML_SottoTitolo(I) = "Web Server"
            HTML_Titolo_Colonna1(I) = "DATA Memory"
            HTML_Titolo_Colonna2(I) = "Read Value"
            HTML_Titolo_Colonna3(I) = "Write Value"
            HTML_Refresh(I) = "30"
            HTML_Logo(I) = String.Empty
            HTML_Font(I) = "Arial"
            HTML_ForeColor_Titoli(I) = Color.Blue
            HTML_ForeColor_Valori(I) = Color.Black
            HTML_BackColor_Tabella(I) = Color.White
            HTML_Password(I) = String.Empty
            HTML_ENA_Pass(I) = False
            ' HTML_Righe is a flat array with six rows per page at index I * 6 + R, so page 2 row
            ' 3 is index 15.
            For R As Integer = 0 To 5
                HTML_Righe(I * 6 + R) = String.Empty
            Next
        Next
    End Sub

    ''' <summary>
    ''' Runs only when Terminale.SetFonts is empty. It collects the name of each font code from 1 to
    ''' ElencoFont.Count - 1 for which ControllaUsoFont reports use for any J from 0 to 4. Code 0 is
    ''' never added, and a non-empty list is left untouched.
    ''' </summary>
    Public Sub ControllaSetFonts()
        If Terminale.SetFonts.Count = 0 Then
            For I As Integer = 1 To ElencoFont.Count - 1
                Dim NomeFont As String = FontFromCodeToName(I)
                For J As Integer = 0 To 4
                    ' Exit For here leaves only the inner J loop, so each font name is added once,
                    ' at its first hit, and the scan moves on to the next code.
                    If ControllaUsoFont(I, J) = True Then Terminale.SetFonts.Add(NomeFont) : Exit For
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the terminal name contains KS_551 in any case and ModePLCTerm is set; ToUpper
    ''' is applied before the ordinal Contains. It then picks the boot and system paths of the 552
    ''' or 551 subfolder according to the KS_552 flag. Otherwise PathBoot and PathSys are left as
    ''' they are.
    ''' </summary>
    Public Sub UpdateSubKS_551()
        If Terminale.Nome.ToUpper.Contains("KS_551") AndAlso Terminale.ModePLCTerm Then
            If Terminale.KS_552 Then
                Terminale.PathBoot = "\KS_552\Boot_552.s20"
                Terminale.PathSys = "\KS_552\KS_552.s20"
            Else
                Terminale.PathBoot = "\KS_551\Boot_551.s20"
                Terminale.PathSys = "\KS_551\KS_551.s20"
            End If
        End If
    End Sub

End Module
