Option Compare Text
' Global variables, constants, enums and data tables of LogicPaint, shared by all forms and modules.

Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets

''' <summary>
''' Keeps the editor's shared state as public module fields, with numeric codes in enums and tables,
''' so that forms and modules read and write the same project, terminal, connection, view, ladder,
''' debugger and undo data directly. Fields declared with New or with array bounds exist from the
''' first use of the module. PaginaText, PaginaGraph, ElencoVariabili, Network, FunctionBlock,
''' CanaliPID, Encoders and the undo lists stay Nothing until other code assigns them, so that
''' assignment must come before any use. Many enums give different names to the same numbers, and
''' the tool tables NomiTools, ToolsVariabili and GrigliaTools share one index, the tool number, so
''' these values line up across enums and arrays.
''' </summary>
Public Module Variabili_Costanti

#Region "Versione programma"
    ''' <summary>
    ''' eNumVersioni, ENUM_VERSIONI and TipoVersioneProgramma each number the two editions 0 and 1,
    ''' and VERSIONE_PROGRAMMA is a plain Integer, so it compares equal to the matching member of
    ''' any of the three.
    ''' </summary>
    Public Enum eNumVersioni
        KERNEL = 0
        HSD = 1
    End Enum
    Public Enum ENUM_VERSIONI
        PELVEMEX = 0
        MELRATIA = 1
    End Enum
    Public Enum TipoVersioneProgramma
        _Standard = 0
        _MelraTia = 1
    End Enum
    ' 0 = standard (LogicPaint) edition, 1 = HSD/MelraTia edition.
    Public VERSIONE_PROGRAMMA As Integer = eNumVersioni.KERNEL
    ''' <summary>
    ''' VersPc and VersDlc start as String.Empty and hold no version text until other code assigns
    ''' them.
    ''' </summary>
    Public VersPc As String = String.Empty
    Public VersDlc As String = String.Empty
#End Region

#Region "Caratteri di controllo del protocollo"
    ''' <summary>
    ''' These are the ASCII control codes STX 2, ETX 3, EOT 4 and ACK 6, and SYN is &amp;H16,
    ''' decimal 22; because they are Integers, joining STX to a String with &amp; gives the digit
    ''' text "2", so Chr(STX) is needed to put the control character itself in a frame.
    ''' </summary>
    Public Const STX As Integer = &H2
    Public Const ETX As Integer = &H3
    Public Const EOT As Integer = &H4
    Public Const ACK As Integer = &H6
    Public Const SYN As Integer = &H16
#End Region

#Region "Indirizzi memoria terminale (impostati da Impostazione_Indirizzi)"
    ''' <summary>
    ''' Default bases only: inputs at 10000 leave 1000 addresses before OUT_ADDR at 11000, the areas
    ''' from SYS_ADDR on are spaced 200 apart (15000, 15200, 15400, 15600, 15800), and ACCU_ADDR
    ''' lies 20 above BP_ADDRESS.
    ''' </summary>
    Public INP_ADDR As Integer = 10000
    Public OUT_ADDR As Integer = 11000
    Public FLAG_ADDR As Integer = 12000
    Public TIM_ADDR As Integer = 13000
    Public CNT_ADDR As Integer = 14000
    Public SYS_ADDR As Integer = 15000
    Public KEYS_ADDR As Integer = 15200
    Public LEDS_ADDR As Integer = 15400
    Public TIMS_STATUS_ADDR As Integer = 15600
    Public CNT_STATUS_ADDR As Integer = 15800
    Public BP_ADDRESS As Integer = 18000
    Public ACCU_ADDR As Integer = 18020
#End Region

#Region "Percorsi, file e testi"
    ''' <summary>
    ''' Application.StartupPath is read when the module is first used, so WorkDirectory begins as
    ''' the executable's folder while the other path and file names start empty.
    ''' </summary>
    Public WorkDirectory As String = Application.StartupPath
    Public SysDlcDirectory As String = String.Empty
    Public NomeFileHelp As String = String.Empty
    Public FileName As String = String.Empty
    ''' <summary>
    ''' FileWriter and DebugWriter have no New and are Nothing until some code opens a stream into
    ''' them, so any write must come after that.
    ''' </summary>
    Public FileWriter As StreamWriter
    Public DebugWriter As StreamWriter
    ''' <summary>
    ''' ResourcesLang has no New and is Nothing until a language table is assigned, so a lookup by
    ''' text id (such as a NomiStrumentiLadder value) fails before then; Lingue, by contrast, is
    ''' created empty.
    ''' </summary>
    Public ResourcesLang As Dictionary(Of Integer, String)
    Public Lingue As New List(Of String)
    Public SelLang As Integer = 0
    Public FlgAggiornaLingua As Boolean = False
    Public FaseApriFile As Integer = 0
    Public IdBackUpFileFlash As Integer = 0
    Public FlgScriviFileLog As Boolean = False
#End Region

#Region "Terminale"
    Public Terminale As StrutturaTerminale
    Public TmpTerm As StrutturaTerminale
    Public Separatore As String = "_"
    ''' <summary>
    ''' Resource counts of the terminal all start at 0, so any loop bounded by one of them does
    ''' nothing until it is set.
    ''' </summary>
    Public NumColors As Integer = 0
    Public NumINP As Integer = 0
    Public NumOUT As Integer = 0
    Public NumExpINP As Integer = 0
    Public NumExpOUT As Integer = 0
    Public NumFLAG As Integer = 0
    Public NumSYS As Integer = 0
    Public NumTIM As Integer = 0
    Public NumCNT As Integer = 0
    Public NumFRZ As Integer = 0
    Public NumKEY As Integer = 0
    Public NumLED As Integer = 0
    Public NumDATA As Integer = 0
    Public NumNVDATA As Integer = 0
    Public NumRTF As Integer = 0
    Public NumENCO As Integer = 0
    Public NumPID As Integer = 0
    Public NumLogs As Integer = 0
    Public NumWeekProgs As Integer = 0
    Public FirstSYS_WP As Integer = 0
    Public FirstDATA_WP As Integer = 0
    Public IniDataFB As Integer = 0
    Public FinDataFB As Integer = 0
    Public IniFlagFB As Integer = 0
    Public FinFlagFB As Integer = 0
    Public SavePLC As Boolean = False
    Public SaveCAN As Boolean = False
    Public FlgCanOpenAttivo As Boolean = False
    Public FlgEnableJPG As Boolean = False
    ''' <summary>
    ''' VariabiliEsterne, VariabiliConfig, NodiCAN, Espansioni, WeekProgs, Logs and the other lists
    ''' built with New start empty but usable, unlike CanaliPID and Encoders below, which are
    ''' Nothing until assigned.
    ''' </summary>
    Public VariabiliEsterne As New List(Of StrutturaVariabileEsterna)
    Public SelectVarExt As Integer = 0
    Public VariabiliConfig As New List(Of StrutturaVariabileConfig)
    Public NodiCAN As New List(Of StrutturaNodoCan)
    Public ElencoNodi As New List(Of String)
    Public Espansioni As New List(Of StrutturaEspansioni)
    Public TmpExpa As New List(Of StrutturaEspansioni)
    Public ElencoTipiExpa As New Dictionary(Of String, String)
    ''' <summary>
    ''' A VB array bound is the highest index, so ElencoEnaExpa(1) holds two strings, Var_Area(3)
    ''' four and IdSelItem(2) three.
    ''' </summary>
    Public ElencoEnaExpa(1) As String
    Public CanaliPID As List(Of StrutturaCanalePID)
    Public Encoders As List(Of StrutturaEncoders)
    Public WeekProgs As New List(Of StrutturaWeekProg)
    Public Logs As New List(Of StrutturaLog)
    Public TCP_Client_Slots As New List(Of StrutturaSlotTcpClient)
    Public MQTT_List_JSON As New List(Of StrutturaMqttListJson)
    Public Var_Area(3) As String
    Public StartIdVar As Integer = 0
    Public IdSelItem(2) As Integer
    Public ElencoMacro As New List(Of String)
    Public ElencoTipiVar As New List(Of String)
    Public Enum ENUM_OPZ
        Remote_Disp = 18
    End Enum
    Public Enum ALR_OP
        OP_10 = 10
        OP_14 = 14
    End Enum
    Public Enum enumTipoTastiera
        Standard = 0
        Cirillico = 1
    End Enum
#End Region

#Region "Comunicazione"
    ''' <summary>
    ''' ComRS232, ClientSocket, ServerStream and ThreadTx have no New and are Nothing until code
    ''' creates them, and ServerAddress and PortNumber start empty and at 0.
    ''' </summary>
    Public ComRS232 As SerialPort
    Public ClientSocket As TcpClient
    Public ServerStream As NetworkStream
    Public ServerAddress As String = String.Empty
    Public PortNumber As Integer = 0
    Public DatiCOM As String = String.Empty
    Public ThreadTx As Threading.Thread
    ''' <summary>
    ''' FlgTx is an Integer, not a Boolean like the other Flg fields here, so it can carry more than
    ''' two states.
    ''' </summary>
    Public FlgTx As Integer = 0
    Public FlgRemote As Boolean = False
    Public FlgTxPages As Boolean = False
    Public FlgTxPLC As Boolean = False
    Public FlgLoadAppli As Boolean = False
    Public FlgOnCompTx As Boolean = False
    Public FlgForceLoadSys As Boolean = False
    Public FlgRicevi As Boolean = False
    Public FlgModemConnesso As Boolean = False
    Public ModemNumber As String = String.Empty
    Public FaseTxAppliHTML As Integer = 0
    Public TimeOutRX As Long = 0
    Public FlgRdWrEEprom As Boolean = False
    ''' <summary>
    ''' Risp_ETH(3) gives four Long slots, indices 0 to 3.
    ''' </summary>
    Public Risp_ETH(3) As Long
    Public Enum TipoTx
        LogicCAN = 5
    End Enum
#End Region

#Region "Connessioni (GPRS, FTP, e-mail, HTML, MQTT, TCP/UDP, WiFi)"
    ''' <summary>
    ''' The GPRS fields hold a single set of credentials, unlike the FTP and mail fields below,
    ''' which keep one entry per connection.
    ''' </summary>
    Public GPRS_APN As String = String.Empty
    Public GPRS_Username As String = String.Empty
    Public GPRS_Password As String = String.Empty
    Public APN_Authentication As Boolean = False
    ' Index 0: modem (GPRS) connection, index 1: Ethernet connection.
    Public FTP_Server(1) As String
    Public FTP_Username(1) As String
    Public FTP_Password(1) As String
    ''' <summary>
    ''' FTP_Port is one text value shared by both connections, and its default is the standard FTP
    ''' control port 21.
    ''' </summary>
    Public FTP_Port As String = "21"
    Public FTP_Authentication(1) As Boolean
    Public PathFileScript(1) As String
    Public NomeFileScript(1) As String
    Public SMTP_SERVER(1) As String
    Public SMTP_Username(1) As String
    Public SMTP_Password(1) As String
    Public SMTP_Authentication(1) As Boolean
    Public FROM_Email_Addr(1) As String
    Public TO_Email_Addr(1) As String
    Public MAIL_SUBJECT(1) As String
    ''' <summary>
    ''' A bound of 15 gives 16 slots in each of Msg_Mail_To, Msg_Mail_Subject and Msg_Mail_Text,
    ''' indices 0 to 15.
    ''' </summary>
    Public Msg_Mail_To(15) As String
    Public Msg_Mail_Subject(15) As String
    Public Msg_Mail_Text(15) As String
    ' Eight HTML tables, six rows each for HTML_Righe.
    Public NumTabHtml As Integer = 0
    Public Id_TabHtml As Integer = 0
    ''' <summary>
    ''' ElencoTabelleHTML(7) makes eight slots that stay Nothing until a list is created in each;
    ''' every per-table HTML_ array below also has eight entries, indices 0 to 7, and HTML_Righe(47)
    ''' has 48 = 8 × 6.
    ''' </summary>
    Public ElencoTabelleHTML(7) As List(Of StrutturaTabelleHTML)
    Public HTML_Titolo(7) As String
    Public HTML_SottoTitolo(7) As String
    Public HTML_Titolo_Colonna1(7) As String
    Public HTML_Titolo_Colonna2(7) As String
    Public HTML_Titolo_Colonna3(7) As String
    Public HTML_Refresh(7) As String
    Public HTML_Logo(7) As String
    Public HTML_Font(7) As String
    Public HTML_Password(7) As String
    Public HTML_ENA_Pass(7) As Boolean
    Public HTML_Info(7) As Boolean
    ''' <summary>
    ''' Color is a structure, so each colour array starts as eight Color.Empty values, not Nothing.
    ''' </summary>
    Public HTML_ForeColor_Titoli(7) As Color
    Public HTML_ForeColor_Valori(7) As Color
    Public HTML_BackColor_Tabella(7) As Color
    Public HTML_Righe(47) As String
    Public FlgVarHTML As Boolean = False
    Public MQTT_IP As String = "0.0.0.0"
    Public MQTT_Port As String = "0"
    Public MQTT_Client As String = String.Empty
    Public MQTT_AccessToken As String = String.Empty
    Public MQTT_Password As String = String.Empty
    Public MQTT_Topic As String = String.Empty
    Public MQTT_Subscribe As String = String.Empty
    Public MQTT_Request As String = String.Empty
    Public MQTT_Response As String = String.Empty
    Public MQTT_Timer As Integer = 0
    Public MQTT_KeepAlive As Integer = 60
    Public MQTT_TimeZone As String = "Europe/Rome"
    Public TCP_Client_IP As String = "0.0.0.0"
    Public TCP_Client_Port As String = "0"
    Public TCP_Client_Device_Id As String = "0"
    Public TCP_Client_Plant_Id As String = String.Empty
    Public TCP_Client_Plant_Token As String = String.Empty
    Public TCP_Client_Cmd_Token As String = String.Empty
    Public UDP_Client_Config As String = "0"
    Public UDP_Client_IP As String = "0.0.0.0"
    Public UDP_Client_Port As String = "0"
    Public UDP_Client_Data_Addr As String = "0"
    Public UDP_Client_Data_Num As String = "0"
    ''' <summary>
    ''' The default mask keeps the first three octets, which the default IP, gateway and DNS all
    ''' share, so the three start in one subnet.
    ''' </summary>
    Public WiFi_Enable_WiFi As Boolean = False
    Public WiFi_Enable_BLE As Boolean = False
    Public WiFi_DATA As Boolean = False
    Public WiFi_Mode As Boolean = False
    Public WiFi_Safety As Boolean = False
    Public WiFi_IP As String = "192.168.1.120"
    Public WiFi_Mask As String = "255.255.255.0"
    Public WiFi_Gateway As String = "192.168.1.1"
    Public WiFi_DNS As String = "192.168.1.2"
    Public WiFi_Port As String = "80"
    Public WiFi_SSID As String = String.Empty
    Public WiFi_HostName As String = String.Empty
    Public WiFi_Pass As String = StrDup(40, "0"c)
    Public WiFi_TCPserverTimeout As String = "0"
    ''' <summary>
    ''' A second set of the Wi-Fi fields starts empty and False instead of with defaults, and it has
    ''' no BLE or TCP server timeout entry.
    ''' </summary>
    Public SPW_WiFi_Enable As Boolean = False
    Public SPW_WiFi_DATA As Boolean = False
    Public SPW_WiFi_Mode As Boolean = False
    Public SPW_WiFi_Safety As Boolean = False
    Public SPW_WiFi_IP As String = String.Empty
    Public SPW_WiFi_Mask As String = String.Empty
    Public SPW_WiFi_Gateway As String = String.Empty
    Public SPW_WiFi_DNS As String = String.Empty
    Public SPW_WiFi_Port As String = String.Empty
    Public SPW_WiFi_SSID As String = String.Empty
    Public SPW_WiFi_HostName As String = String.Empty
    Public SPW_WiFi_Pass As String = String.Empty
#End Region

#Region "Informazioni progetto"
    ''' <summary>
    ''' Project description texts start empty and the project flags start False.
    ''' </summary>
    Public InfoAzienda As String = String.Empty
    Public InfoStabilimento As String = String.Empty
    Public InfoProgetto As String = String.Empty
    Public InfoVersione As String = String.Empty
    Public InfoAutore As String = String.Empty
    Public InfoNote As String = String.Empty
    Public FlgNewPrj As Boolean = False
    Public FlgEditPrj As Boolean = False
    Public FlgNotSave As Boolean = False
    Public FlgENAPassword As Boolean = False
#End Region

#Region "Pagine, allarmi e oggetti grafici"
    ''' <summary>
    ''' PaginaText and PaginaGraph have no New and are Nothing until assigned, while AllarmeText and
    ''' AllarmeGraph are created empty.
    ''' </summary>
    Public PaginaText As List(Of StrutturaPaginaText)
    Public PaginaGraph As List(Of StrutturaPaginaGrafica)
    Public AllarmeText As New List(Of StrutturaAllarmeText)
    Public AllarmeGraph As New List(Of StrutturaAllarmeGrafico)
    Public IdPag As Integer = 0
    Public IdAlr As Integer = 0
    Public SelectView As Integer = 0
    ''' <summary>
    ''' OggettiSelezionati is a zero-length array, not Nothing, so its Length is 0 and loops over it
    ''' do nothing; TextSelezionato, ShapeSelezionata, SelectKey and SelVarInPage start at -1, a
    ''' value no list index takes.
    ''' </summary>
    Public OggettiSelezionati() As Integer = {}
    Public TagliaCopiaIncollaOggetti As New List(Of StrutturaOggetto)
    Public TagliaCopiaIncollaText As StrutturaPaginaText
    Public TagliaCopiaIncollaPagGraph As StrutturaPaginaGrafica
    Public TagliaCopiaIncollaAlrGraph As StrutturaAllarmeGrafico
    Public FlgTaglia As Boolean = False
    Public TastoTouchSelezionato As StrutturaPulsanteTouch
    Public TextSelezionato As Integer = -1
    Public ShapeSelezionata As Integer = -1
    Public SelectKey As Integer = -1
    Public CursoreDisplay As New StrutturaCursoreDisplay
    Public SelVarInPage As Integer = -1
    Public nZoom As Single = 1
    Public ZoomPagine As Integer = 0
    Public ZoomPlc As Integer = 0
    Public StartPoint As Point
    Public EndPoint As Point
    Public SaveStartPoint As Point
    Public Tool As Integer = 0
    Public ColorSelect As Color = Color.Black
    Public ColoreTrasparente As Color = Color.White
    Public FlgTraspColor As Boolean = False
    Public FlgMoveObj As Boolean = False
    Public FlgBox As Boolean = False
    Public FlgTextTouch As Boolean = False
    Public FlgVarPagina As Boolean = False
    Public FlgSegment As Boolean = False
    Public NOMI_KEY_TOUCH_FISSI As Boolean = False
    Public AltezzaFont As Integer = 0
    Public LarghezzaFont As Integer = 0
    Public ElencoFont As New List(Of String)
    ' Character widths of the terminal fonts (filled from the font files).
    Public Width_Char()() As Integer = {}
    ''' <summary>
    ''' Width_Char is jagged, so each inner array can have its own length; it and W_Char start
    ''' empty, so any index into them fails until they are filled.
    ''' </summary>
    Public W_Char() As Integer = {}
    ' Glyph codes above 128 of a CanOpen colour terminal, list places 8-18 of the special characters (TrovaIdCarattere).
    Public IdChar_Arial_Norv() As Integer = {129, 132, 134, 142, 143, 145, 146, 147, 153, 158, 159}
    Public W_Char_Arial_Norv() As Integer = {}
    Public Enum Font_Type
        Text = 0
    End Enum
    Public NumIntFont As Integer = 0
    Public PageErrFont As Integer = 0
    Public ImageBmp As Image
    Public ImageLibKer As Image
    Public File_LibKer As String = String.Empty
    Public ShapeBmp_P As String = String.Empty
    Public ShapeBmp_R As String = String.Empty
    Public LarghezzaImmagine As Integer = 0
    Public AltezzaImmagine As Integer = 0
    Public Img_Dim_X As Integer = 0
    Public Img_Dim_Y As Integer = 0
    Public Max_Dim_X As Integer = 0
    Public Max_Dim_Y As Integer = 0
    ''' <summary>
    ''' ImgGrafica, FlagImgGrafica and PictureImgGrafica start as zero-length arrays, not Nothing,
    ''' and ImgCompilate is Nothing until assigned.
    ''' </summary>
    Public ImgGrafica() As String = {}
    Public FlagImgGrafica() As Boolean = {}
    Public PictureImgGrafica() As Image = {}
    Public ImgCompilate As List(Of StrutturaImmaginiS20)
    ''' <summary>
    ''' MinValueSelGraphObj(4) and MaxValueSelGraphObj(4) have five entries each, indices 0 to 4.
    ''' </summary>
    Public MinValueSelGraphObj(4) As Integer
    Public MaxValueSelGraphObj(4) As Integer
    Public SavetxtSinistraG As String = "0"
    Public SavetxtAltoG As String = "0"
    Public SavetxtLarghezzaG As String = "0"
    Public SavetxtAltezzaG As String = "0"
    Public SavetxtSpessore As String = "0"
    Public FlgInFondo As Boolean = False

    ' Graphic tools, numbered as the Tag of the tool menu items (MDIMain.ToolStrumenti.Designer.vb).
    Public Const FRECCIA As Integer = 1
    ''' <summary>
    ''' TESTO 2 and LINEA 3 fall on the NomiTools entries Testo and Linea, and TESTO has the same
    ''' value as Tools.Testo and STRUTTURA_OGGETTO.TESTO.
    ''' </summary>
    Public Const SELEZIONA As Integer = 0
    Public Const GOMMA As Integer = 5
    Public Const PENNA As Integer = 4
    Public Const TESTO As Integer = 2
    Public Const LINEA As Integer = 3
    ''' <summary>
    ''' NomiTools has 23 names, and ToolsVariabili and GrigliaTools have 23 flags each, all indexed
    ''' by tool number: entry 11 (Variabile) has a page variable and snaps to the grid, entry 17
    ''' (Pulsante Touch) does neither, so a new tool needs an entry at the same place in all three.
    ''' </summary>
    Public NomiTools() As String = {"Cursore", "Cancella", "Testo", "Linea", "Cerchio", "Cerchio Pieno", "Rettangolo",
        "Rettangolo Pieno", "Rettangolo Arrotondato", "Rettangolo Arrotondato Pieno", "Cornice", "Variabile", "Immagine",
        "OBJ", "H ISTO", "V ISTO", "GRAPH", "Pulsante Touch", "TACHI", "SLIDE", "Menu", "QUADRANT", "Menu a Tendina"}
    ' Tools whose objects own a page variable (IdVar): 11, 13, 14, 15, 16, 18, 19, 21.
    Public ToolsVariabili() As Boolean = {False, False, False, False, False, False, False, False, False, False, False,
        True, False, True, True, True, True, False, True, True, False, True, False}
    ' Tools that snap to the grid on a monochrome display (text-like objects: 2, 11, 12, 13, 20, 22).
    Public GrigliaTools() As Boolean = {False, False, True, False, False, False, False, False, False, False, False,
        True, True, True, False, False, False, False, False, False, True, False, True}

    ''' <summary>
    ''' Tools.Testo 2 and Enum_Oggetti.IMMAGINE 12 line up with the NomiTools entries Testo and
    ''' Immagine.
    ''' </summary>
    Public Enum Tools
        Testo = 2
        Scatola = 3
    End Enum
    Public Enum GTool
        Retta_a_spezzata = 2
        RettaAngolare = 3
        Freccia_Sx = 14
        Freccia_Dx = 15
        Candela = 16
        Rect_Arrotondato = 17
    End Enum
    ''' <summary>
    ''' TESTO and STATO share the value 2, so both names match the same number, and converting 2
    ''' back to a name gives only one of them.
    ''' </summary>
    Public Enum STRUTTURA_OGGETTO
        TESTO = 2
        RETTANGOLO = 6
        COMANDO_FUNZIONE = 17
        STATO = 2
    End Enum
    ''' <summary>
    ''' IMMAGINE and IMMAGINE2 are both 12, and CERCHIO 4 is the NomiTools entry Cerchio.
    ''' </summary>
    Public Enum Enum_Oggetti
        CERCHIO = 4
        ROTONDO = 5
        IMMAGINE = 12
        IMMAGINE2 = 12
        ICONADATA = 13
        LINEAORIZZONTALE = 14
        LINEAVERTICALE = 15
        LINEE = 16
        RETTANGOLOARROTONDATO = 17
        ALTEZZA_BARRA = 20
        MESSAGGIO_LISTA = 22
    End Enum
    Public Enum Enum_Oggetto
        IND_PULSANTE_TOUCH_SCREEN = 17
    End Enum
    Public Enum enumTipoOggetto
        TestoGraph = 2
    End Enum
    Public Enum Tipo_Oggetto
        Immagine = 12
    End Enum
    Public Enum TipoObj
        GRAPH = 16
    End Enum
    Public Enum TipoTool
        OBJ_TOOL = 13
        ANI_OBJ_TOOL = 19
    End Enum
    Public Enum TipoOgg
        Variabili = 11
        Bar = 14
        ''' <summary>
        ''' Checkbox and PulsanteRett share 17, the Pulsante Touch tool number, which
        ''' Enum_Oggetto.IND_PULSANTE_TOUCH_SCREEN, TipiOggetto.KeyTouch and TipoOggetto.TouchScreen
        ''' also use.
        ''' </summary>
        Checkbox = 17
        PulsanteRett = 17
        MemoTouch = 20
    End Enum
    ' Object types as frmCompila sizes a graphic page: 2 texts, 4 and 5 (circles) 9-byte and 3, 6 to 10 10-byte drawings, 12 images, 17 touch keys.
    Public Enum eOggetti
        TPOINT = 4
        TLINE = 5
        TCIRCLE = 3
        TRECT = 6
        TBUTTON = 8
        TLEDOR = 9
        TLEDAND = 10
        TNUM = 12
        TIMAGE = 2
        TGRAFICA = 17
        TTOUCH = 7
    End Enum
    Public Enum Oggetti
        histoH = 14
        histoV = 15
        graph = 16
        slide = 19
    End Enum
    ' Object types that own a page variable.
    Public Enum TipoOggetto
        ''' <summary>
        ''' VAR_NUM through VAR_TXTIN are the same numbers that ToolsVariabili marks True, while
        ''' TouchScreen 17 and TouchScreen_INV 20 fall on its False entries.
        ''' </summary>
        VAR_NUM = 11
        VAR_BMP = 13
        VAR_PROGR = 14
        VAR_BLINK = 15
        VAR_LINE = 16
        VAR_ROTATE = 18
        VAR_BMPSEQ = 19
        VAR_TXTIN = 21
        TouchScreen = 17
        TouchScreen_INV = 20
    End Enum
    Public Enum TipiOggetto
        ''' <summary>
        ''' Quadrant and Hide_Over_Key both take 21, so a test for either name also matches the
        ''' other.
        ''' </summary>
        HiddenKey = 11
        MultiStato = 13
        Barra_Ind = 14
        Histogram = 15
        Interruttore_ON_OFF = 16
        KeyTouch = 17
        Tachimetro = 18
        Radio_Ind = 19
        Quadrant = 21
        Hide_Over_Key = 21
    End Enum
    Public Enum IdObjEnum
        VariabileDisplay = 11
        VariabileSel = 13
        VariabileBar = 14
        VariabileRead = 15
        VariabileWrite = 16
        TastieraAlfa = 18
        TastieraNum = 19
        TastieraNumEnter = 21
    End Enum
    Public Enum ELEM
        ''' <summary>
        ''' ELEM, IdObjEnum and TipiOggetto reuse 11, 13, 14, 15, 16, 18, 19 and 21 under other
        ''' names, so a value of 15 reads as VARFLOAT, VariabileRead or Histogram depending on the
        ''' enum used.
        ''' </summary>
        BACKGROUND = 10
        VARINT = 11
        VARINTBI = 13
        BAR_GRAPH = 14
        VARFLOAT = 15
        VARFLOATBI = 16
        VARTIME = 18
        VARDATE = 19
        DOW = 21
    End Enum
    Public Enum EDGEENUM
        ''' <summary>
        ''' Only None is given a value; the rest count up from it, so Left is 1, Inside 9 and Center
        ''' 14, and inserting a member shifts every later value.
        ''' </summary>
        None = 0
        Left
        Right
        Top
        Bottom
        AltoSX
        AltoDX
        BassoSX
        BassoDX
        Inside
        TopLeft
        TopRight
        BottomLeft
        BottomRight
        Center
    End Enum
#End Region

#Region "Viste"
    ' SelectView: 0 pages, 1 alarms, 2 networks, 3 function blocks.
    Public Enum View
        Graphics = 0
        StructureData = 1
        Network = 2
        FunctionBlock = 3
    End Enum
    Public Enum ProgView
        ''' <summary>
        ''' ProgView, GestioneProgramma and SelectPage give other names to the same 0 to 3.
        ''' GestioneProgramma has Ladder at 2 and NetworkPLC at 3, while ProgView has NETWORK at 2
        ''' and LADDER at 3.
        ''' </summary>
        PAGINA = 0
        ALLARME = 1
        NETWORK = 2
        LADDER = 3
    End Enum
    Public Enum GestioneProgramma
        Testo = 0
        Allarme = 1
        Ladder = 2
        NetworkPLC = 3
    End Enum
    Public Enum SelectPage
        TextPage = 0
        AlarmPage = 1
        NetWorkPage = 2
        FunctionBlockPage = 3
    End Enum
    Public Enum ModiVisua
        Diagram = 0
    End Enum
    ' The PLC views (2 and 3) where ColorLabel draws in fixed 6x8 cells, as Funzioni_Programma.Font.vb:393 tests them.
    Public Enum TipoPag
        Allarme = 2
        Funzione = 3
    End Enum
    Public FlgFirstViewNet As Boolean = False
    Public SaveSplitterDistance_A As Integer = 0
    Public SaveSplitterDistance_B As Integer = 0
    ''' <summary>
    ''' SaveWindowsState(5) holds six window states, indices 0 to 5.
    ''' </summary>
    Public SaveWindowsState(5) As FormWindowState
    Public FlgFocus As Boolean = False
    Public FlgFocusLista As Boolean = False
    ' Columns of MDIMain.dgvLinkPagina.
    Public Enum grp
        IdKey = 0
        Nome = 1
        PR = 2
        Pagina = 3
        Sel = 4
        LinkPageAction = 5
    End Enum
#End Region

#Region "Variabili e simboli"
    ''' <summary>
    ''' ElencoVariabili has no New and is Nothing until assigned, and SelectVar starts at -1,
    ''' outside any list index.
    ''' </summary>
    Public ElencoVariabili As List(Of StrutturaVariabile)
    Public SelectVar As Integer = -1
    Public FiltroVar As String = String.Empty
    Public SaveTopItem As ListViewItem
    Public FlgNewVar As Boolean = False
    Public ElencoOperandi As New List(Of StrutturaOperandi)
    Public SaveElencoOperandi As New List(Of StrutturaOperandi)
    ''' <summary>
    ''' IdOperandi maps a text to a number and IdSimbolico a number to a text; where they describe
    ''' the same operands, both must be changed together.
    ''' </summary>
    Public IdOperandi As New Dictionary(Of String, Integer)
    Public IdSimbolico As New Dictionary(Of Integer, String)
    Public ElencoBIT_DATA As New Dictionary(Of String, List(Of StrutturaOperandi))
    Public FlgChangeSimb As Boolean = False
    Public ElencoINP As String = String.Empty
    Public ElencoOUT As String = String.Empty
    ''' <summary>Form codes (FormWide And &amp;HF8) of the page variables whose texts go in the string area (ArrayStrS20):
    ''' VARS_BYTE_WIDE is the tachometer's (TACHI), VARS_STR the string variable's.</summary>
    Public Enum VariabileTipo
        ''' <summary>
        ''' 216 is &amp;HD8 and 96 is &amp;H60, both with the low three bits clear, so FormWide And
        ''' &amp;HF8 leaves them unchanged; a FormWide of 218 masks to 216 and so matches
        ''' VARS_BYTE_WIDE.
        ''' </summary>
        VARS_BYTE_WIDE = 216
        VARS_STR = 96
    End Enum
    Public Enum BIT_VAR
        ''' <summary>
        ''' Only VB_Enabled is given a value, so the members count 0 to 12, and inserting one shifts
        ''' all later values.
        ''' </summary>
        VB_Enabled = 0
        VB_Intovariabile
        VB_Nopc1
        VB_Nopc2
        VB_RequestFrame
        VB_RemoteDevice
        VB_Restituitaconli
        VB_InvertiBox
        VB_Segnoovalorassoluto
        VB_Cifredecimali
        VB_ValoreMinimoVaried
        VB_Enegineeringunit
        VB_AutoIndice
    End Enum
#End Region

#Region "Ladder, network e function block"
    ''' <summary>
    ''' Network and FunctionBlock have no New and are Nothing until assigned.
    ''' </summary>
    Public Network As List(Of StrutturaNetwork)
    Public FunctionBlock As List(Of StrutturaFunctionBlock)
    Public IdNet As Integer = 0
    Public IdFB As Integer = 0
    Public IdFBInsert As Integer = 0
    Public IdVarFBIns As Integer = 0
    Public CursoreLadder As StrutturaCursoreDisplay
    Public PosStartX As Integer = 0
    Public PosStartY As Integer = 0
    Public FirstRow As Integer = 0
    Public FirstCol As Integer = 0
    Public LastRow As Integer = 0
    Public LastCol As Integer = 0
    Public OggettoLadder As Integer = 0
    Public TagliaCopiaIncollaNetwork As StrutturaNetwork
    Public CompFunBlock As StrutturaComponente
    ''' <summary>
    ''' FBSaveR and FBSaveC start at -1, outside any row or column index.
    ''' </summary>
    Public FBSaveR As Integer = -1
    Public FBSaveC As Integer = -1
    Public SaveData2 As String = String.Empty
    Public SaveData3 As String = String.Empty
    Public FunzioniLadder As New List(Of StrutturaFunzioniLadder)
    Public IdFunzioni As New Dictionary(Of String, Integer)
    Public Elenco_Istruzioni As New List(Of String)
    Public Elenco_Istru_Simb As New List(Of String)
    Public SaveElencoVarFB As New List(Of StrutturaVariabileFunctionBlock)
    Public ElencoInpFB As New List(Of String)
    Public ElencoOutFB As New List(Of String)
    Public ParamSelect As String = String.Empty
    Public CntRamiErr As Integer = 0
    Public FlgTimCnt As Boolean = False
    Public FlgChangeMode As Boolean = False
    ''' <summary>
    ''' The two limits multiply to 2000 × 100 = 200,000 cells.
    ''' </summary>
    Public Const MAX_COLLAPSED_ROWS As Integer = 2000
    Public Const MAX_COLLAPSED_COLUMNS As Integer = 100
    ' Ladder tools, numbered as the Tag of the ladder tool buttons (MDIMain.LadderNetwork.Designer.vb).
    Public Enum Ladder
        None = 0
        Delete = 11
    End Enum
    Public Enum ElencoStrumenti
        ''' <summary>
        ''' Tool 13 is Blocco_Funzione here, BlockFun in NomeStrumento, FB in Simbolo and
        ''' FunctionBlock in TipoComponente, and 11 is both Cancella_Componente and Ladder.Delete.
        ''' </summary>
        Normale_NA_NC = 1
        Cancella_Componente = 11
        Blocco_Funzione = 13
    End Enum
    Public Enum Strumenti
        Highlight = 0
        ContNA = 1
        ContNC = 2
        Bobina = 3
    End Enum
    Public Enum NomeStrumento
        PLC = 0
        BlockFun = 13
    End Enum
    Public Enum Simbolo
        FB = 13
    End Enum
    Public Enum eFronte
        NESSUNO = 0
    End Enum
    ' ResourcesLang ids of the ladder tool names, as AggiornaLingua sets the ladder tool menu
    ' (Funzioni_Programma.AggiornaLingua.vb); SBR (12) has no text of its own and shows the function text.
    Public NomiStrumentiLadder() As Integer = {114, 131, 132, 133, 134, 137, 138, 139, 140, 141, 142, 23, 138, 1000}
    ' Strumento numbers, and BitMap numbers of the four cells of a function box.
    Public Enum TipoComponente
        FunctionBlock = 13
        Tasto = 17
        FunzSuDestraGiuMa = 42
        FunzSuDestraMaet = 43
        ConnSuDestraMaetSUDX = 45
        ConnSuSinMaNoSOTTOGIU = 46
    End Enum
    Public Enum eCasellaFUN
        FUN_00_1_ID_LeftUP = 1
        FUN_01_2_ID_LeftDW = 2
        FUN_02_3_ID_RightUP = 3
        FUN_03_4_ID_RightDW = 4
    End Enum
#End Region

#Region "Editor simbolico, elenchi e ricerca"
    Public Sel_Elenco As String = String.Empty
    Public Simb_Elenco As String = String.Empty
    Public IdElenco As String = String.Empty
    ''' <summary>
    ''' ObjElenco, MemFirstRowCross and SaveSelezione start at -1, outside any list index, while the
    ''' search counters start at 0.
    ''' </summary>
    Public ObjElenco As Integer = -1
    Public FlgScelta As Boolean = False
    Public IdTrova As Integer = 0
    Public CntTrova As Integer = 0
    Public TotTrovati As Integer = 0
    Public FlgSostTutto As Boolean = False
    Public FlgStopSostituisci As Boolean = False
    Public SelectLine As Integer = 0
    Public MemFirstRowCross As Integer = -1
    Public MemOpCrossRef As String = String.Empty
    Public MemSelCrossRef As Boolean = False
    Public SaveSelezione As Integer = -1
    Public FlgParamRisorsa As Integer = 0
#End Region

#Region "Debugger e simulatore"
    Public ElencoDebug As New List(Of StrutturaVarDebug)
    Public NomeElencoVarDebug As String = String.Empty
    ''' <summary>
    ''' ValueDATA starts as a zero-length array, not Nothing, and MemSelDebug is the one flag here
    ''' that starts True.
    ''' </summary>
    Public ValueDATA() As String = {}
    Public IdWrite As Integer = 0
    Public WriteVal As Long = 0
    Public FlgWrite As Boolean = False
    Public FlgStartDebug As Boolean = False
    Public FlgDebugRemoto As Boolean = False
    Public FlgErrorDebug As Boolean = False
    Public FlgSimulatore As Boolean = False
    Public FlgEnaTimerLamp As Boolean = False
    Public MessaggioDebug As String = String.Empty
    Public TitoloDebug As String = String.Empty
    Public MemSelDebug As Boolean = True
    Public MemFirstRowDebug As Integer = -1
    Public ElencoInputSimul As New List(Of StrutturaINPSimulatore)
    Public ElencoTabelleMOVT As New List(Of StrutturaTabelleMOVT)
    Public Incremento As Integer = 0
#End Region

#Region "Compilazione"
    ' PLC cycle time in tenths of ms for each entry of cmbTCiclo (1.0 ... 30.0 ms, frmOpzioniProgetto.GroupBoxImpostazioni.Designer.vb).
    Public ReadOnly CycleTime() As Integer = {10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 25, 30, 35, 40, 45, 50, 55, 60, 65, 70, 75, 80, 85, 90, 95, 100, 110, 120, 130, 140, 150, 160, 170, 180, 190, 200, 210, 220, 230, 240, 250, 260, 270, 280, 290, 300}
    Public MsgCompila As String = String.Empty
    Public TitCompila As String = String.Empty
    Public FlgCloseComp As Boolean = False
    Public FlgSecondComp As Boolean = False
#End Region

#Region "Dialoghi e messaggi"
    Public FlgOK As Boolean = False
    Public FlgOnLoad As Boolean = False
    Public FlgAnnulla As Boolean = False
    Public FlgClose As Boolean = False
    Public Risposta As String = String.Empty
    Public MaxValueRichiesta As Long = 0
    Public ImgBackRichiesta As Integer = 0
    Public Msg_Titolo As String = String.Empty
    Public Msg_Messaggio As String = String.Empty
    Public Msg_Stile As Integer = 0
    ''' <summary>
    ''' Msg_Stile is a plain Integer, so it takes the MsgStyle values 0 to 3 only by convention.
    ''' </summary>
    Public Enum MsgStyle
        OK = 0
        Alert = 1
        No = 2
        Information = 3
    End Enum
#End Region

#Region "Undo / Redo"
    ' 30 undo ids, two slots each (before / after): slots 0 to 59.
    Public OperationUNDO As List(Of List(Of String))
    ''' <summary>
    ''' OperationUNDO and ComponentiUndo have no New and are Nothing until assigned, and each outer
    ''' entry is itself a list, so both levels must exist before an undo slot is written.
    ''' </summary>
    Public ComponentiUndo As List(Of List(Of StrutturaComponente))
    Public NumOpUndo As Integer = 0
    Public IdUndo As Integer = 0
    Public ActualID As Integer = 0
    Public MaxIdOp As Integer = 0
    ' Operation codes of SalvaUndo (Funzioni_Programma.SalvaUndo.vb): 1 ladder cells, 2 current item,
    ' 5 item count, 9 Ethernet connections, 11 language name, 12 (Case Else) whole project.
    Public Enum UndoInfo
        ''' <summary>
        ''' In this enum and those down to Undo, several names share 12, and 2 is named Ladder,
        ''' ModifyPage, UNDO_GROUP, Scelta and AddIntoOpUndo, so each group of names yields the same
        ''' operation code.
        ''' </summary>
        Ladder = 2
        CancXNetwork = 12
        CancNetwork = 12
    End Enum
    Public Enum enTipoUndo
        ModifyPage = 2
        Group = 12
        Delete = 12
    End Enum
    Public Enum Enum_Undo
        AggiungiPag = 5
        RinominaLingua = 11
        InserisciPag = 12
        AggiungiLingua = 12
    End Enum
    Public Enum CLS_PROGETTO
        UNDO_GROUP = 2
    End Enum
    Public Enum enumUndoRedo
        Scelta = 2
    End Enum
    Public Enum OpUndoRedo
        AddIntoOpUndo = 2
    End Enum
    Public Enum UndoThings
        ConnectionData_1_EthEmailFTP = 9
    End Enum
    Public Enum Undo
        SostituisciTUTTO = 12
    End Enum
    Public Enum ParTipoDato
        ConfigModem = 8
    End Enum
#End Region

End Module

Partial Public Class StrutturaOggetto
    ' Object types (StrutturaOggetto.Tipo) that carry texts per language.
    Public Enum TipoOggetto
        ''' <summary>
        ''' The enum is nested, so outside code writes StrutturaOggetto.TipoOggetto, which differs
        ''' from the module's TipoOggetto; its values fall on the NomiTools entries Testo 2,
        ''' Pulsante Touch 17, Menu 20 and Menu a Tendina 22.
        ''' </summary>
        Label = 2
        Key_Touch = 17
        Key_Menu = 20
        Menu_Tendina = 22
    End Enum
End Class
