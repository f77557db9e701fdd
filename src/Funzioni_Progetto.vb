Option Compare Text

Imports System.IO
Imports System.Reflection

' Reader of the project file written by SalvaProgetto: one line at a time, in file order.
Partial Module Funzioni_Programma

    ' FaseApriFile: 0 = nothing read yet (first pass of ApriProgettoEsistente), 1 = reading keys,
    ' 2 = copying the instruction list.
    Private ListaIstruzioniWriter As StreamWriter
    ''' <summary>
    ''' Holds the DataBitKey value read last in [Bit_Simbolici], so the lines after it know which
    ''' list of ElencoBIT_DATA to fill. It is needed because those lines carry only a field name and
    ''' a two-digit index, not the key.
    ''' </summary>
    Private ChiaveBitSimbolici As String = String.Empty

    ''' <summary>
    ''' Handles one line of the file per call, so its result depends on the state left by earlier
    ''' lines: FaseApriFile, Sezione, ChiaveBitSimbolici and the open ListaIstruzioniWriter. Under
    ''' Option Compare Text, every "=" and Select Case comparison here ignores case.
    ''' </summary>
    Public Sub ApriFileLogicPaint(ByVal FileLine As String)

        ' The instruction list is copied line by line, blank lines included, up to its end marker.
        If FaseApriFile = 2 Then
            ' The end marker is checked before any trimming or blank-line test, so the instruction
            ' list keeps its empty lines. Any other line in this phase, including one that looks
            ' like a section header, is copied as text.
            If FileLine = "[End Lista Istruzioni]" Then
                ' Closing the writer here flushes the copied list to disk before the next section
                ' is read. Setting FaseApriFile back to 1 resumes normal key parsing.
                ListaIstruzioniWriter.Close()
                ListaIstruzioniWriter = Nothing
                FaseApriFile = 1
            Else
                ListaIstruzioniWriter.WriteLine(FileLine)
            End If
            Exit Sub
        End If

        If FileLine.Length = 0 Then Exit Sub
        ' Both header words move the phase to 1. From then on, a Term_Nome line is loaded rather
        ' than only checked.
        If FileLine = "LogicPaint" OrElse FileLine = "DLC_SUITE" Then FaseApriFile = 1 : Exit Sub

        If FileLine.StartsWith("[") AndAlso FileLine.EndsWith("]") Then
            ' Strips the brackets, so "[Info]" gives Sezione "Info". Sezione stays set until the
            ' next header and decides which Select Case branch handles each following key.
            Sezione = FileLine.Substring(1, FileLine.Length - 2)
            ' Each network and function block has a section of its own ([Network_0007], [FunctionBlock_0002]).
            If Sezione.StartsWith("Network_") Then Sezione = "Ladder"
            If Sezione.StartsWith("FunctionBlock_") Then Sezione = "FunctionBlock"
            ' Any section header ends phase 0. For this reason, the check-only handling of
            ' Term_Nome happens only when that key comes before every header and section line.
            FaseApriFile = 1
            If Sezione = "Lista Istruzioni" Then
                ' A new StreamWriter on this path replaces any file already there. Phase 2 then
                ' sends every following line to it until "[End Lista Istruzioni]".
                ListaIstruzioniWriter = New StreamWriter(WorkDirectory & "\Resources\TmpIstructionList.txt")
                FaseApriFile = 2
            End If
            Exit Sub
        End If

        Dim Pos As Integer = FileLine.IndexOf("=")
        ' Lines with no "=", or with "=" as the first character, have no key and are skipped.
        If Pos <= 0 Then Exit Sub
        Dim Chiave As String = FileLine.Substring(0, Pos).Trim
        ' Everything after the first "=" is kept untrimmed, so values may themselves contain "=".
        Dim Valore As String = FileLine.Substring(Pos + 1)

        ' The terminal line of the first pass only checks that the terminal can be used.
        If Chiave = "Term_Nome" Then
            ' FaseApriFile = 0 only checks that the terminal is available. Any other phase loads
            ' it and resets the project lists.
            CaricaTerminaleProgetto(Valore, FaseApriFile = 0)
            Exit Sub
        End If

        Select Case Sezione
            Case "Info", "Slots TCP Client", "Slots MQTT"
                If Chiave.StartsWith("TCPClientSlots_") Then
                    LeggiElementoLista(TCP_Client_Slots, Chiave, Valore)
                ElseIf Chiave.StartsWith("MQTTSlots_") Then
                    ' The field suffixes are shortened before the by-name lookup in ImpostaCampo,
                    ' so that "_Digits" and "_Decimals" keys reach fields named with "_Dig" and
                    ' "_Dec".
                    LeggiElementoLista(MQTT_List_JSON, Chiave.Replace("_Digits", "_Dig").Replace("_Decimals", "_Dec"), Valore)
                ElseIf Chiave.StartsWith("NUM_SLOTS_TCP_CLIENT") Then
                    LeggiElementoLista(TCP_Client_Slots, Chiave, Valore)
                ElseIf Chiave.StartsWith("NUM_SLOTS_MQTT") Then
                    LeggiElementoLista(MQTT_List_JSON, Chiave, Valore)
                Else
                    LeggiImpostazioneProgetto(Chiave, Valore)
                End If
            Case "Term_Settings", "Filtri", "Timer", "Counter", "SetFonts"
                LeggiImpostazioneTerminale(Chiave, Valore)
            Case "Variabili Esterne" : LeggiElementoLista(VariabiliEsterne, Chiave, Valore)
            Case "Variabili Configurazione" : LeggiElementoLista(VariabiliConfig, Chiave, Valore)
            Case "Nodi" : LeggiElementoLista(NodiCAN, Chiave, Valore)
            Case "Espansioni" : LeggiElementoLista(Espansioni, Chiave, Valore)
            Case "Variabili Debugger" : LeggiElementoLista(ElencoDebug, Chiave, Valore)
            Case "CanaliPID" : LeggiElementoLista(CanaliPID, Chiave, Valore)
            Case "Encoders" : LeggiElementoLista(Encoders, Chiave, Valore)
            Case "WeekProgs" : LeggiElementoLista(WeekProgs, Chiave, Valore)
            Case "Logs" : LeggiElementoLista(Logs, Chiave, Valore)
            Case "Tabelle MOVT" : LeggiElementoLista(ElencoTabelleMOVT, Chiave, Valore)
            Case "Lingue"
                If Chiave = "NUM_LINGUE" Then
                    Lingue = New List(Of String)
                Else
                    Lingue.Add(Valore)
                End If
            Case "Tabelle HTML"
                ' NUM_TAB_HTML_<t> and NewTab_<t>_HTML_<i>_<field>.
                If Chiave.StartsWith("NUM_TAB_HTML_") Then
                    ' "NUM_TAB_HTML_" is 13 characters long. "NUM_TAB_HTML_2=4" therefore clears
                    ' table 2 and gives it four new elements. The table itself must already exist
                    ' in ElencoTabelleHTML.
                    LeggiElementoLista(ElencoTabelleHTML(CInt(Chiave.Substring(13))), "NUM", Valore)
                Else
                    Dim Parti() As String = Chiave.Split("_"c)
                    ' "NewTab_2_HTML_5_Nome" takes table 2 from Parti(1) and rebuilds the key as
                    ' "T_5_Nome". LeggiElementoLista then reads that as field Nome of element 5.
                    LeggiElementoLista(ElencoTabelleHTML(CInt(Parti(1))), "T_" & Chiave.Substring(Chiave.IndexOf("_HTML_") + 6), Valore)
                End If
            Case "Simulatore Ingressi"
                If Chiave.Contains("_Val_") Then
                    ' SimulInp_<i>_Val_<n>=<the n values one after the other>
                    Dim Num As Integer = CInt(Chiave.Substring(Chiave.LastIndexOf("_") + 1))
                    ' The element for index i must already have been made by the section's NUM
                    ' line.
                    Dim SI As StrutturaINPSimulatore = ElencoInputSimul(CInt(Chiave.Split("_"c)(1)))
                    ReDim SI.Valore(Num - 1)
                    ' All values are assumed to have the same length. For example, Num=3 with
                    ' "AABBCC" gives Lung=2 and the values "AA", "BB" and "CC". With Num=0, the
                    ' array is emptied and the loop does not run.
                    Dim Lung As Integer = If(Num > 0, Valore.Length \ Num, 0)
                    For Indice As Integer = 0 To Num - 1
                        SI.Valore(Indice) = Valore.Substring(Indice * Lung, Lung)
                    Next
                Else
                    LeggiElementoLista(ElencoInputSimul, Chiave, Valore)
                End If
            Case "Lista Immagini"
                ' The image index is whatever follows the key's first 11 characters.
                Dim Indice As Integer = CInt(Chiave.Substring(11))
                If Indice >= ImgGrafica.Length Then
                    ' The three image arrays are grown together, so one index always addresses
                    ' matching entries in all of them.
                    ReDim Preserve ImgGrafica(Indice)
                    ReDim Preserve FlagImgGrafica(Indice)
                    ReDim Preserve PictureImgGrafica(Indice)
                End If
                ImgGrafica(Indice) = Valore
            Case "Ladder"
                CaricaLadderLogicPaint(FileLine, Pos, Valore, True, -1)
            Case "FunctionBlock"
                CaricaFunctionBlocks(FileLine, Pos, Valore, True, -1)
            Case "Simbolici", "Commenti"
                ' Keys for operands that IdOperandi does not know are ignored without an error.
                If IdOperandi.ContainsKey(Chiave) Then
                    If Sezione = "Simbolici" Then
                        ElencoOperandi(IdOperandi(Chiave)).Simbolico = Valore
                        ' An upper-case copy of the symbol is kept by operand id alongside the
                        ' text as written.
                        IdSimbolico(IdOperandi(Chiave)) = Valore.ToUpper
                    Else
                        ElencoOperandi(IdOperandi(Chiave)).Commento = Valore
                    End If
                End If
            Case "Bit_Simbolici"
                If Chiave = "DataBitKey" Then
                    ChiaveBitSimbolici = Valore
                    ' Each DataBitKey gets 16 empty operand entries. A repeated key replaces its
                    ' earlier list.
                    ElencoBIT_DATA(Valore) = New List(Of StrutturaOperandi)
                    For Indice As Integer = 0 To 15
                        ElencoBIT_DATA(Valore).Add(New StrutturaOperandi)
                    Next
                Else
                    ' The key ends in "_NN". For example, "Simbolico_07" sets field "Simbolico" of
                    ' entry 7 in the list of the last DataBitKey.
                    ImpostaCampo(ElencoBIT_DATA(ChiaveBitSimbolici)(CInt(Chiave.Substring(Chiave.Length - 2))), Chiave.Substring(0, Chiave.Length - 3), Valore)
                End If
            Case Else
                ' Sections not named above, such as page, alarm or variable sections, are routed
                ' by key prefix. Keys without one of these prefixes are dropped.
                If Chiave.StartsWith("Pag_") Then
                    ApriPagina(FileLine, Valore, True)
                ElseIf Chiave.StartsWith("Alr_") Then
                    ApriAllarme(FileLine, Valore, True)
                ElseIf Chiave.StartsWith("Var_") Then
                    LeggiVariabile(Chiave, Valore)
                End If
        End Select

    End Sub

    ' Checks (first pass) or loads (second pass) the project's terminal from Terminal.cfg and
    ' makes the empty lists that the rest of the file fills.
    Private Sub CaricaTerminaleProgetto(ByVal NomeTerminale As String, ByVal FlgSoloControllo As Boolean)
        If FlgSoloControllo Then
            ' FlgOK is set before the search, so reading it afterwards shows whether
            ' CercaTerminali cleared it.
            FlgOK = True
            CercaTerminali(False, NomeTerminale)
            ' A terminal missing from the list (or not activated) gives the caller's message; a
            ' failed read of Terminal.cfg has already shown its own.
            If Not FlgOK Then
                FlgTerm_NOT_Found = 2
            ElseIf Not frmNuovo.cmbTerminali.Items.Contains(NomeTerminale) Then
                FlgTerm_NOT_Found = 1
            End If
            Exit Sub
        End If

        ' Unlike the first pass, the second pass stops the whole load with an exception when the
        ' terminal cannot be loaded.
        If Not CercaTerminali(True, NomeTerminale) Then
            FlgTerm_NOT_Found = 1
            Throw New Exception(NomeTerminale & " : " & ResourcesLang(484))
        End If
        ' The lists are replaced only after the terminal is known. Data of any project loaded
        ' before is therefore dropped at this point, and not earlier.
        InizializzaListeProgetto()
    End Sub

    Private Sub InizializzaListeProgetto()
        Lingue = New List(Of String)
        PaginaText = New List(Of StrutturaPaginaText)
        PaginaGraph = New List(Of StrutturaPaginaGrafica)
        AllarmeText = New List(Of StrutturaAllarmeText)
        AllarmeGraph = New List(Of StrutturaAllarmeGrafico)
        Network = New List(Of StrutturaNetwork)
        FunctionBlock = New List(Of StrutturaFunctionBlock)
        ElencoVariabili = New List(Of StrutturaVariabile)
        ElencoBIT_DATA = New Dictionary(Of String, List(Of StrutturaOperandi))
        CursoreLadder = New StrutturaCursoreDisplay
        ' The selection indices start at the first page, alarm, network, function block and
        ' language of the new project.
        IdPag = 0 : IdAlr = 0 : IdNet = 0 : IdFB = 0 : SelLang = 0
    End Sub

    ' Keys of [Info], [Slots TCP Client] and [Slots MQTT] that are not slot entries.
    Private Sub LeggiImpostazioneProgetto(ByVal Chiave As String, ByVal Valore As String)
        ' Keys ending in _ETH are element 1 of the FTP/SMTP arrays, the others element 0.
        Dim Eth As Integer = If(Chiave.EndsWith("_ETH"), 1, 0)
        ' "FTP_Server_ETH" becomes Nome "FTP_Server" with Eth=1, while "FTP_Server" keeps Eth=0.
        Dim Nome As String = If(Eth = 1, Chiave.Substring(0, Chiave.Length - 4), Chiave)
        Select Case Nome
            Case "InfoAzienda" : InfoAzienda = Valore
            Case "InfoStabilimento" : InfoStabilimento = Valore
            Case "InfoProgetto" : InfoProgetto = Valore
            Case "InfoVersione" : InfoVersione = Valore
            Case "InfoAutore" : InfoAutore = Valore
            Case "InfoNote" : InfoNote = Valore
            Case "WiFi_Enable_WiFi" : WiFi_Enable_WiFi = Check_True(Valore)
            Case "WiFi_Enable_BLE" : WiFi_Enable_BLE = Check_True(Valore)
            Case "WiFi_DATA" : WiFi_DATA = Check_True(Valore)
            Case "WiFi_Mode" : WiFi_Mode = Check_True(Valore)
            Case "WiFi_Safety" : WiFi_Safety = Check_True(Valore)
            Case "WiFi_Pass" : WiFi_Pass = Valore
            Case "WiFi_IP" : WiFi_IP = Valore
            Case "WiFi_Mask" : WiFi_Mask = Valore
            Case "WiFi_Gateway" : WiFi_Gateway = Valore
            Case "WiFi_DNS" : WiFi_DNS = Valore
            Case "WiFi_Port" : WiFi_Port = Valore
            Case "WiFi_SSID" : WiFi_SSID = Valore
            Case "WiFi_HostName" : WiFi_HostName = Valore
            Case "WiFi_TCPserverTimeout" : WiFi_TCPserverTimeout = Valore
            Case "TCP_Client_IP" : TCP_Client_IP = Valore
            Case "TCP_Client_Port" : TCP_Client_Port = Valore
            Case "TCP_Client_Device_Id" : TCP_Client_Device_Id = Valore
            Case "TCP_Client_Plant_Id" : TCP_Client_Plant_Id = Valore
            Case "TCP_Client_Plant_Token" : TCP_Client_Plant_Token = Valore
            Case "TCP_Client_Cmd_Token" : TCP_Client_Cmd_Token = Valore
            Case "UDP_Client_IP" : UDP_Client_IP = Valore
            Case "UDP_Client_Port" : UDP_Client_Port = Valore
            Case "UDP_Client_Config" : UDP_Client_Config = Valore
            Case "UDP_Client_Data_Addr" : UDP_Client_Data_Addr = Valore
            Case "UDP_Client_Data_Num" : UDP_Client_Data_Num = Valore
            Case "MQTT_IP" : MQTT_IP = Valore
            Case "MQTT_Port" : MQTT_Port = Valore
            Case "MQTT_Client" : MQTT_Client = Valore
            Case "MQTT_Username" : MQTT_AccessToken = Valore
            Case "MQTT_Password" : MQTT_Password = Valore
            Case "MQTT_Topic" : MQTT_Topic = Valore
            Case "MQTT_Subscribe" : MQTT_Subscribe = Valore
            Case "MQTT_Request" : MQTT_Request = Valore
            Case "MQTT_Response" : MQTT_Response = Valore
            Case "MQTT_Timer" : MQTT_Timer = Valore
            Case "MQTT_TimeZone" : MQTT_TimeZone = Valore
            Case "MQTT_KeepAlive" : MQTT_KeepAlive = Valore
            Case "GPRS_APN" : GPRS_APN = Valore
            Case "GPRS_Username" : GPRS_Username = Valore
            Case "GPRS_Password" : GPRS_Password = Valore
            Case "APN_Authentication" : APN_Authentication = Check_True(Valore)
            Case "FTP_Port" : FTP_Port = Valore
            Case "FTP_Server" : FTP_Server(Eth) = Valore
            Case "FTP_Username" : FTP_Username(Eth) = Valore
            Case "FTP_Password" : FTP_Password(Eth) = Valore
            Case "PathFileScript" : PathFileScript(Eth) = Valore
            Case "NomeFileScript" : NomeFileScript(Eth) = Valore
            Case "SMTP_SERVER" : SMTP_SERVER(Eth) = Valore
            Case "SMTP_Username" : SMTP_Username(Eth) = Valore
            Case "SMTP_Password" : SMTP_Password(Eth) = Valore
            Case "FROM_Email_Addr" : FROM_Email_Addr(Eth) = Valore
            Case "TO_Email_Addr" : TO_Email_Addr(Eth) = Valore
            Case "MAIL_SUBJECT" : MAIL_SUBJECT(Eth) = Valore
            Case "FTP_Authentication" : FTP_Authentication(Eth) = Check_True(Valore)
            Case "SMTP_Authentication" : SMTP_Authentication(Eth) = Check_True(Valore)
            ' CInt throws on text that is not a number, which stops the load.
            Case "HTML_NumTabHtml" : NumTabHtml = CInt(Valore)
            Case Else
                ' Indexed keys: Msg_Mail_*_NN and HTML_*_N.
                Dim I As Integer
                ' Keys whose last part is not an integer are ignored. For example, "HTML_Titolo_2"
                ' gives I=2 and the base name "HTML_Titolo".
                If Not Integer.TryParse(Chiave.Substring(Chiave.LastIndexOf("_") + 1), I) Then Exit Sub
                ' An indexed key with a base name not listed below is ignored.
                Select Case Chiave.Substring(0, Chiave.LastIndexOf("_"))
                    Case "Msg_Mail_To" : Msg_Mail_To(I) = Valore
                    Case "Msg_Mail_Subject" : Msg_Mail_Subject(I) = Valore
                    Case "Msg_Mail_Text" : Msg_Mail_Text(I) = Valore
                    Case "HTML_Titolo" : HTML_Titolo(I) = Valore
                    Case "HTML_SottoTitolo" : HTML_SottoTitolo(I) = Valore
                    Case "HTML_TitoloC1" : HTML_Titolo_Colonna1(I) = Valore
                    Case "HTML_TitoloC2" : HTML_Titolo_Colonna2(I) = Valore
                    Case "HTML_TitoloC3" : HTML_Titolo_Colonna3(I) = Valore
                    Case "HTML_Refresh" : HTML_Refresh(I) = Valore
                    Case "HTML_Logo" : HTML_Logo(I) = Valore
                    Case "HTML_Font" : HTML_Font(I) = Valore
                    ' The value is one signed integer holding the colour's ARGB value.
                    Case "HTML_ForeColor_Titoli" : HTML_ForeColor_Titoli(I) = Color.FromArgb(CInt(Valore))
                    Case "HTML_ForeColor_Valori" : HTML_ForeColor_Valori(I) = Color.FromArgb(CInt(Valore))
                    Case "HTML_BackColor_Tabella" : HTML_BackColor_Tabella(I) = Color.FromArgb(CInt(Valore))
                    Case "HTML_Password" : HTML_Password(I) = Valore
                    Case "HTML_ENA_Pass" : HTML_ENA_Pass(I) = Check_True(Valore)
                    Case "HTML_Righe" : HTML_Righe(I) = Valore
                End Select
        End Select
    End Sub

    ' Keys of [Term_Settings], [Filtri], [Timer], [Counter] and [SetFonts].
    Private Sub LeggiImpostazioneTerminale(ByVal Chiave As String, ByVal Valore As String)
        Dim I As Integer = 0
        Integer.TryParse(Chiave.Substring(Chiave.LastIndexOf("_") + 1), I)
        With Terminale
            If Chiave.StartsWith("Term_SerSet_") Then
                ' "Term_SerSet_<field>_<n>" sets the field found between character 12 and the last
                ' underscore in element n of SerialiSet.
                ImpostaCampo(.SerialiSet(I), Chiave.Substring(12, Chiave.LastIndexOf("_") - 12), Valore)
            ElseIf Chiave.StartsWith("Term_SetFil_") Then
                If Chiave.Contains(":") Then
                    ' CANopen: Term_SetFil_<first>:<last>=16 values each followed by a comma.
                    Dim Primo As Integer = CInt(Chiave.Substring(12, 4))
                    Dim Valori() As String = Valore.Split(","c)
                    For J As Integer = 0 To 15
                        .SetFiltri(Primo + J) = CInt(Valori(J))
                    Next
                Else
                    .SetFiltri(I) = CInt(Valore)
                End If
            ElseIf Chiave.StartsWith("Term_SetTim_") Then
                .SetTimer(I) = CInt(Valore)
            ElseIf Chiave.StartsWith("Term_SetCnt_") Then
                .SetCounter(I) = Check_True(Valore)
            ElseIf Chiave = "NUM_FONTS" Then
                ' NUM_FONTS empties the list, and each later Term_SetFont_ line appends one font.
                ' The final order is the order of the lines, not their numeric suffixes.
                .SetFonts.Clear()
            ElseIf Chiave.StartsWith("Term_SetFont_") Then
                .SetFonts.Add(Valore)
            ElseIf Chiave = "Term_Velocita" Then
                .VelocitaScrittura = Valore
            ElseIf Chiave.StartsWith("Term_Com_T_RecoverCOM_") Then
                .Com_T_Recover(I) = Valore
            ElseIf Chiave.StartsWith("Master_Delay_COM_") Then
                .Master_Delay(I) = Valore
            ElseIf Chiave.StartsWith("Slave_Delay_COM_") Then
                .Slave_Delay(I) = Valore
            ElseIf Chiave = "TimerVarExtCAN_0" Then
                .TimerVarExtCOM(6) = Valore
            Else
                ' Term_<field>, Term_<field>_<n> and Term_<field>(<n>) name fields of Terminale.
                ImpostaCampo(Terminale, If(Chiave.StartsWith("Term_"), Chiave.Substring(5), Chiave).Replace("(", "_").Replace(")", String.Empty), Valore)
            End If
        End With
    End Sub

    ' Var_<IdVar>_<field>: the _Nome line opens a new variable, the others fill the last one.
    Private Sub LeggiVariabile(ByVal Chiave As String, ByVal Valore As String)
        ' Splitting into at most three parts keeps underscores inside the field.
        ' "Var_12_Lingua_0_NumStrV" gives IdVar 12 and field "Lingua_0_NumStrV".
        Dim Parti() As String = Chiave.Split(New Char() {"_"c}, 3)
        Dim Campo As String = Parti(2)
        If Campo = "Nome" Then
            ElencoVariabili.Add(New StrutturaVariabile)
            ElencoVariabili(ElencoVariabili.Count - 1).IdVar = CInt(Parti(1))
        End If
        ' Every line after a variable's _Nome line writes to the variable added last, so each
        ' variable's lines must start with _Nome.
        Dim Var As StrutturaVariabile = ElencoVariabili(ElencoVariabili.Count - 1)
        If Campo = "NumObjV" Then
            ' A count of 0 gives an empty array. The ValObjV lines after it must stay below the
            ' count.
            ReDim Var.ElencoImmaginiV(CInt(Valore) - 1)
        ElseIf Campo = "NumObjF" Then
            ReDim Var.ElencoImmaginiF(CInt(Valore) - 1)
        ElseIf Campo.StartsWith("ValObjV") Then
            Var.ElencoImmaginiV(CInt(Campo.Substring(7))) = Valore
        ElseIf Campo.StartsWith("ValObjF") Then
            Var.ElencoImmaginiF(CInt(Campo.Substring(7))) = Valore
        ElseIf Campo.StartsWith("Lingua_") Then
            ' Lingua_<n>_NumStrV / _ValStrV<i> / _NumStrF / _ValStrF<i>
            Dim PartiL() As String = Campo.Split("_"c)
            Dim L As Integer = CInt(PartiL(1))
            ' Missing languages are padded with empty entries, so language n may come before lower
            ' ones. LeggiTestiProgetto and ScriviTestoProgetto only reach languages below
            ' LingueStr.Count.
            Do While Var.LingueStr.Count <= L
                Var.LingueStr.Add(New StrutturaVarStr)
            Loop
            Dim Voce As String = PartiL(2)
            If Voce = "NumStrV" Then
                ' The size line must come before the language's value lines, because ReDim without
                ' Preserve discards values already set.
                ReDim Var.LingueStr(L).ElencoStringheV(CInt(Valore) - 1)
            ElseIf Voce = "NumStrF" Then
                ReDim Var.LingueStr(L).ElencoStringheF(CInt(Valore) - 1)
            ElseIf Voce.StartsWith("ValStrV") Then
                Var.LingueStr(L).ElencoStringheV(CInt(Voce.Substring(7))) = Valore
            ElseIf Voce.StartsWith("ValStrF") Then
                Var.LingueStr(L).ElencoStringheF(CInt(Voce.Substring(7))) = Valore
            End If
        Else
            ImpostaCampo(Var, Campo, Valore)
        End If
    End Sub

    ' NUM_...=<n> makes the list n new elements; <Prefix>_<i>_<field>=<value> fills element i.
    Private Sub LeggiElementoLista(Of T As New)(ByVal Lista As List(Of T), ByVal Chiave As String, ByVal Valore As String)
        If Chiave.StartsWith("NUM") Then
            ' Any key beginning "NUM" rebuilds the list from scratch. Valore "3" gives elements 0
            ' to 2, each a new T; "0" leaves the list empty.
            Lista.Clear()
            For N As Integer = 1 To CInt(Valore)
                Lista.Add(New T)
            Next
        Else
            Dim Parti() As String = Chiave.Split(New Char() {"_"c}, 3)
            ' "<Prefix>_2_<field>" sets the named field of element 2. The element must already
            ' exist from a NUM line.
            ImpostaCampo(Lista(CInt(Parti(1))), Parti(2), Valore)
        End If
    End Sub

    ' Sets the public field named Campo (underscores and case ignored) of Obj, converting the
    ' text to the field's type. "<array field>_<n>" sets element n, growing the array if needed.
    Private Sub ImpostaCampo(ByVal Obj As Object, ByVal Campo As String, ByVal Valore As String)
        ' The whole name is first tried as a non-array field. Only if that fails is the part after
        ' the last underscore read as an array index.
        Dim Info As FieldInfo = CercaCampo(Obj.GetType, Campo)
        If Info IsNot Nothing AndAlso Not Info.FieldType.IsArray Then
            Info.SetValue(Obj, ConvertiValore(Valore, Info.FieldType))
            Exit Sub
        End If
        Dim PosIndice As Integer = Campo.LastIndexOf("_")
        ' A name with no underscore, or one beginning with it, that matched no field is ignored.
        If PosIndice <= 0 Then Exit Sub
        Info = CercaCampo(Obj.GetType, Campo.Substring(0, PosIndice))
        If Info Is Nothing OrElse Not Info.FieldType.IsArray Then Exit Sub
        ' For example, "Ritardo_2" with no field "Ritardo2" looks up "Ritardo" and sets its
        ' element 2.
        Dim Indice As Integer = CInt(Campo.Substring(PosIndice + 1))
        Dim Vettore As Array = CType(Info.GetValue(Obj), Array)
        If Vettore Is Nothing OrElse Indice >= Vettore.Length Then
            ' The array grows to exactly Indice + 1 elements, with the old elements copied across.
            ' The new array is stored back into the field before the value is set.
            Dim Nuovo As Array = Array.CreateInstance(Info.FieldType.GetElementType, Indice + 1)
            If Vettore IsNot Nothing Then Array.Copy(Vettore, Nuovo, Vettore.Length)
            Vettore = Nuovo
            Info.SetValue(Obj, Vettore)
        End If
        Vettore.SetValue(ConvertiValore(Valore, Info.FieldType.GetElementType), Indice)
    End Sub

    Private Function CercaCampo(ByVal Tipo As Type, ByVal Campo As String) As FieldInfo
        ' Only public instance fields are searched, so properties are never set. The first field
        ' whose name matches with underscores removed wins.
        For Each Info As FieldInfo In Tipo.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If Info.Name.Replace("_", String.Empty) = Campo.Replace("_", String.Empty) Then Return Info
        Next
        Return Nothing
    End Function

    Private Function ConvertiValore(ByVal Valore As String, ByVal Tipo As Type) As Object
        ' Booleans go through Check_True and colours are read as an ARGB integer. Every other type
        ' uses Convert.ChangeType, which throws on text that cannot be converted, such as an empty
        ' value for an Integer.
        If Tipo Is GetType(Boolean) Then Return Check_True(Valore)
        If Tipo Is GetType(Color) Then Return Color.FromArgb(CInt(Valore))
        Return Convert.ChangeType(Valore, Tipo)
    End Function

End Module
