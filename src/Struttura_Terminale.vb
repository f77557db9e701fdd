' Plain data classes hold a terminal's configuration and its parts: keys, serial ports, external
' and configuration variables, CAN nodes, expansions, PID channels, encoders, weekly programs,
' logs, TCP client slots and MQTT JSON entries. Each parameterless constructor sets its fields to
' defaults, so arrays, lists and nested objects exist as soon as an instance is created.
' StrutturaTerminale owns fixed-size arrays plus lists of ParamKey and StrutturaSeriale objects.
' Its second constructor builds an independent copy of another terminal by creating fresh nested
' objects rather than sharing them. Most settings, numeric ones included, are stored as strings,
' and Option Compare Text makes any string comparison written in this file case-insensitive.
Option Compare Text

''' <summary>
''' Holds the whole configuration of one terminal as public mutable fields. New() gives the defaults
''' and New(T) gives a copy of T, so any field added here must be set in both constructors to keep
''' copies complete.
''' </summary>
Public Class StrutturaTerminale
    Public Nome As String
    Public PathBoot As String
    Public PathSys As String
    Public FlgInvPagPlc As Boolean
    Public AutoUpdate As String
    Public Microprocessore As String
    Public Display As String
    Public Plc As Boolean
    ''' <summary>
    ''' Declared with upper bound 3, so it has four slots. Both constructors loop 0 To 3 over it,
    ''' and those loops must follow any change to the bound.
    ''' </summary>
    Public Memoria(3) As String
    Public NumCols As Byte
    Public NumRows As Byte
    Public XMax As Integer
    Public YMax As Integer
    Public Griglia_X As Integer
    Public Griglia_Y As Integer
    Public DisplayPosition As String
    Public Leds As String
    Public Dim_Led As String
    ''' <summary>
    ''' Each entry is a separate ParamKey object. The copy constructor creates new ParamKey
    ''' instances, so editing a key on a copy leaves the source terminal untouched.
    ''' </summary>
    Public Key As List(Of ParamKey)
    Public Key_Macro As String
    Public Elenco_Macro As String
    Public Seriali As String
    ''' <summary>
    ''' Six slots, index 0 to 5. They line up by index with SerialiSet, Master_Delay, Slave_Delay,
    ''' Com_T_Recover, SerInpTim and SerInpNum, which the constructors fill in the same 0 To 5
    ''' loops.
    ''' </summary>
    Public Protocolli(5) As String
    Public Inputs As String
    Public Outputs As String
    Public NumType As String
    Public Clock As Boolean
    Public Timers As String
    Public Counters As String
    Public Flags As String
    Public Data As String
    Public SysFlag As String
    Public EncoInputs As String
    Public Var_Form As String
    Public Var_Attr As String
    Public Var_Dim As String
    Public Page_Addr As String
    Public Timer_Addr As String
    Public Counter_Addr As String
    Public EEProm As String
    Public CanOpen As Boolean
    Public LadderInterpretato As Boolean
    Public Versione_D As Boolean
    Public Micro36109 As Boolean
    Public DisplayColori As Boolean
    Public SettingsView As String
    Public NumExpa As Integer
    Public Zoom As Integer
    Public Filtri_ORG As String
    Public Timer_ORG As String
    Public Counter_ORG As String
    Public TxPagine As String
    Public TxPlc As String
    ''' <summary>
    ''' Eight integer slots (0 to 7), zeroed by New() and copied one by one in New(T).
    ''' </summary>
    Public AreaDisponibile(7) As Integer
    ''' <summary>
    ''' Twenty boolean options (0 to 19), all False by default.
    ''' </summary>
    Public Opzioni(19) As Boolean
    Public Password As String
    Public Programmazione As Boolean
    Public Descrizione As String
    Public All_Scroll As Integer
    Public SetCaratteri As Integer
    Public MainCom As String
    Public ComDelay As Short
    Public ModeTermIniDelay As Short
    Public Ini_Page As Integer
    Public TimePaginaIniz As Short
    Public TCiclo As Integer
    Public Modem As String
    Public RxDelay485 As Short
    Public UserIntInibit As Integer
    Public Enco_0_Inibit As Integer
    Public Enco_1_Inibit As Integer
    Public TimerIntTime As Integer
    Public MultiPort As Boolean
    Public MultiPlc As Boolean
    Public Beeper As Boolean
    Public BeepAlarm As Boolean
    Public BeepEEprom As Boolean
    Public Local As Boolean
    Public Pipeline As Boolean
    Public NumKey As Boolean
    Public BackgroundAlarm As Boolean
    Public ShowVersion As Boolean
    Public EnaPWM As Boolean
    Public WriteModeModbus As Boolean
    Public LedAlarm As Boolean
    Public Dac_Ena As Boolean
    Public PipeHex As Boolean
    Public AD7730_Polar As Boolean
    Public TimePID As Boolean
    Public DisplayRemoto As Boolean
    Public RemoteControl As Boolean
    Public CambioPaginaProgressivo As Boolean
    Public EnaEthernet As Boolean
    Public AlarmKeys As Boolean
    ''' <summary>
    ''' Two slots (0 and 1), handled by loops 0 To 1 in both constructors.
    ''' </summary>
    Public EnaMotorePasso(1) As Boolean
    Public Ena_Modem_Telit As Boolean
    Public Ena_Inp_Filters As Boolean
    Public LocalAlarmAddr As String 'Indirizzo di partenza allarmi Locali
    Public StoricoAllarmi As Boolean 'Se allarmi in memoria sono storici
    Public IniWrDataEnable As String
    Public FinWrDataEnable As String
    ''' <summary>
    ''' SetFiltri, SetTimer, SetCounter and SetFonts start as empty lists. Their length is whatever
    ''' later code adds, and the copy constructor rebuilds each one at the source's length.
    ''' </summary>
    Public SetFiltri As List(Of Integer)
    Public SetTimer As List(Of Integer)
    Public SetCounter As List(Of Boolean)
    Public SetFonts As List(Of String)
    'Espansioni
    Public Espansioni As Integer
    Public Pipe_0(3) As String
    Public Pipe_1(3) As String
    'Nuove variabili
    Public SerialiSet(5) As StrutturaSeriale
    Public FlgDisplay As Boolean
    Public FlgIndoor As Boolean
    Public FlgOutdoor As Boolean
    Public ProtoETH As String
    Public ElencoProtoCan As String            'PROTO_CAN_OPEN,PROTO_CHLORIDE
    Public ElencoBaudCan As String             'Sotto string: 0,4800,9600,19200,38400,76800,115200,125000,250000,500000,1000000
    Public ProtoCan As String
    Public BaudCan As String
    Public Guard_Time As String
    Public Life_Time As String
    Public Sync_Num As String
    Public Time_Update As String
    Public Time_Monitor As String
    Public Can_T_Recover As String
    Public Master_Delay(5) As String
    Public Slave_Delay(5) As String
    Public Com_T_Recover(5) As String

    Public VelocitaScrittura As String
    ''' <summary>
    ''' Seven slots, one more than the other per-port arrays. Loops 0 To 5 fill indexes 0 to 5, and
    ''' index 6 is always set on its own line afterwards.
    ''' </summary>
    Public TimerVarExtCOM(6) As String
    Public TimePWD As String
    Public ModePLCTerm As Boolean
    Public Ena_RTC As Boolean
    Public Ena_ANA As Boolean
    Public Ena_WeekProgs As Boolean
    Public StepSimul As Integer
    Public ConfigSerialInp As String
    Public SerInpTim(5) As Integer
    Public SerInpNum(5) As Integer
    Public Flg_Block_Simb As Boolean
    ''' <summary>
    ''' FIFO_Data and FIFO_Size each have three slots (0 to 2), paired by index.
    ''' </summary>
    Public FIFO_Data(2) As String
    Public FIFO_Size(2) As String

    Public IP_Addr(3)  As String
    Public IP_Port As String
    Public TimeResetEth As String
    Public StartLogAddr As Integer
    Public KS_552  As Boolean
    ''' <summary>
    ''' Sets the default configuration. Arrays already have their sizes from the field declarations,
    ''' so the loops here only write values into existing slots.
    ''' </summary>
    Public Sub New()
        Nome = String.Empty
        PathBoot = "NONE"
        PathSys = "NONE"
        FlgInvPagPlc = False
        ' Six comma-separated zeros in one string, not an array.
        AutoUpdate = "0,0,0,0,0,0"
        Microprocessore = "2134"
        Display = "NONE"
        Plc = False
        For IC = 0 To 3
            Memoria(IC) = "0"
        Next
        NumCols = 0
        NumRows = 0
        XMax = 0
        YMax = 0
        Griglia_X = 0
        Griglia_Y = 0
        ' Uses a semicolon between the two values, unlike the comma-separated lists in other
        ' fields.
        DisplayPosition = "0;0"
        Leds = "NO"
        Dim_Led = "NONE"
        Key = New List(Of ParamKey)
        Key_Macro = "NONE"
        Elenco_Macro = "MAC_NULL"
        Seriali = "NONE"
        ' One Byte-counted loop fills all six per-port arrays at the same index. For example, IC =
        ' 2 sets Protocolli(2), SerialiSet(2), TimerVarExtCOM(2), Com_T_Recover(2),
        ' Master_Delay(2) and Slave_Delay(2).
        For IC As Byte = 0 To 5
            Protocolli(IC) = "NO_PROTO"
            'Nuove variabili
            SerialiSet(IC) = New StrutturaSeriale
            TimerVarExtCOM(IC) = "5"
            Com_T_Recover(IC) = "10"
            Master_Delay(IC) = "0"
            Slave_Delay(IC) = "0"
        Next
        ' The loop above stops at 5, so the seventh slot of TimerVarExtCOM must be set separately.
        TimerVarExtCOM(6) = "5"
        'Nuove variabili
        Can_T_Recover = "10"
        Inputs = "NONE"
        Outputs = "NONE"
        NumType = "0000"
        Clock = False
        Timers = "NONE"
        Counters = "NONE"
        Flags = "NONE"
        Data = "NONE"
        SysFlag = "NONE"
        EncoInputs = "NONE"
        Var_Form = "NONE"
        Var_Attr = "NONE"
        Var_Dim = "NONE"
        Page_Addr = "NONE"
        Timer_Addr = "NONE"
        Counter_Addr = "NONE"
        EEProm = "NONE"
        CanOpen = False
        LadderInterpretato = False
        Versione_D = False
        Micro36109 = False
        DisplayColori = False
        SettingsView = "NONE"
        NumExpa = 0
        Zoom = 9
        Filtri_ORG = "0"
        Timer_ORG = "0"
        Counter_ORG = "0"
        TxPagine = "No"
        TxPlc = "No"
        For i = 0 To 7
            AreaDisponibile(i) = 0
        Next
        For i = 0 To 19
            Opzioni(i) = False
        Next
        Password = "KERNEL"
        Programmazione = False
        Descrizione = String.Empty
        All_Scroll = 0
        SetCaratteri = 0
        MainCom = "INTERNAL"
        ComDelay = 0
        ModeTermIniDelay = 0
        Ini_Page = 0
        TimePaginaIniz = 0
        TCiclo = 0
        Modem = "NO MODEM-GSM"
        RxDelay485 = 0
        UserIntInibit = 0
        Enco_0_Inibit = 0
        Enco_1_Inibit = 0
        TimerIntTime = 1
        MultiPort = True
        MultiPlc = False
        Beeper = True
        BeepAlarm = True
        BeepEEprom = True
        Local = False
        Pipeline = False
        NumKey = False
        BackgroundAlarm = False
        ShowVersion = True
        EnaPWM = False
        WriteModeModbus = False
        LedAlarm = True
        Dac_Ena = False
        PipeHex = False
        AD7730_Polar = False
        TimePID = False
        DisplayRemoto = False
        RemoteControl = False
        CambioPaginaProgressivo = False
        EnaEthernet = False
        AlarmKeys = True
        For IC As Byte = 0 To 1
            EnaMotorePasso(IC) = False
        Next
        Ena_Modem_Telit = False
        Ena_Inp_Filters = False
        LocalAlarmAddr = "00"
        StoricoAllarmi = True
        IniWrDataEnable = "00"
        FinWrDataEnable = "00"
        SetFiltri = New List(Of Integer)
        SetTimer = New List(Of Integer)
        SetCounter = New List(Of Boolean)
        SetFonts = New List(Of String)
        Espansioni = 0
        FlgDisplay = False
        FlgIndoor = False
        FlgOutdoor = False
        For IC As Byte = 0 To 3
            Pipe_0(IC) = "0"
            Pipe_1(IC) = "0"
        Next

        ProtoETH = "KER_SLAVE"
        ' The default ProtoCan below is the first entry of this comma list.
        ElencoProtoCan = "PROTO_CAN_OPEN,PROTO_CHLORIDE"            'PROTO_CAN_OPEN,PROTO_CHLORIDE
        ElencoBaudCan = "0,4800,9600,19200,38400,76800,115200,125000,250000,500000,1000000"             'Sotto string: 0,4800,9600,19200,38400,76800,115200,125000,250000,500000,1000000
        ProtoCan = "PROTO_CAN_OPEN"
        ' "0" is the first entry of ElencoBaudCan, so the default selects the head of that list.
        BaudCan = "0"
        Guard_Time = "2000"
        Life_Time = "1"
        Sync_Num = "1"
        Time_Update = "3000"
        Time_Monitor = "2"
        VelocitaScrittura = "100"
        TimePWD = "300"
        ModePLCTerm = False
        Ena_RTC = False
        Ena_ANA = False
        Ena_WeekProgs = False
        StepSimul = 100
        ConfigSerialInp = "0000"
        ' Every one of the six serial-input slots starts with timer 40 and count 1.
        For IC As Byte = 0 To 5
            SerInpTim(IC) = 40
            SerInpNum(IC) = 1
        Next
        Flg_Block_Simb = False
        ' Each of the three FIFO pairs starts as data "00" with size "1".
        For IC As Byte = 0 To 2
            FIFO_Data(IC) = "00"
            FIFO_Size(IC) = "1"
        Next
        IP_Addr(0) = "192"
        IP_Addr(1) = "168"
        IP_Addr(2) = "1"
        IP_Addr(3) = "120"
        IP_Port = "80"
        TimeResetEth = "0"
        ' Hexadecimal literal: &H6000 equals 24576 in decimal.
        StartLogAddr = &H6000
        KS_552 = False

    End Sub
    ''' <summary>
    ''' Copy constructor. T must not be Nothing, and neither may T.Key, the four Set lists or any
    ''' T.SerialiSet slot, or a NullReferenceException is thrown. Arrays are copied element by
    ''' element into this object's own arrays, so the two terminals never share an array. Strings
    ''' are shared, which is harmless because they are immutable.
    ''' </summary>
    Public Sub New(T As StrutturaTerminale)
        Nome = T.Nome
        PathBoot = T.PathBoot
        PathSys = T.PathSys
        FlgInvPagPlc = T.FlgInvPagPlc
        AutoUpdate = T.AutoUpdate
        Microprocessore = T.Microprocessore
        Display = T.Display
        Plc = T.Plc
        For i = 0 To 3
            Memoria(i) = T.Memoria(i)
        Next
        NumCols = T.NumCols
        NumRows = T.NumRows
        XMax = T.XMax
        YMax = T.YMax
        Griglia_X = T.Griglia_X
        Griglia_Y = T.Griglia_Y
        DisplayPosition = T.DisplayPosition
        Leds = T.Leds
        Dim_Led = T.Dim_Led
        Key = New List(Of ParamKey)
        ' Builds each ParamKey by copying its ten fields by name. A field added to ParamKey is not
        ' carried into copies unless it is added here too.
        For ke = 0 To T.Key.Count - 1
            Key.Add(New ParamKey)
            Key(ke).Nome = T.Key(ke).Nome
            Key(ke).Operando = T.Key(ke).Operando
            Key(ke).Simbolico = T.Key(ke).Simbolico
            Key(ke).Led = T.Key(ke).Led
            Key(ke).X1 = T.Key(ke).X1
            Key(ke).Y1 = T.Key(ke).Y1
            Key(ke).X2 = T.Key(ke).X2
            Key(ke).Y2 = T.Key(ke).Y2
            Key(ke).X_Led = T.Key(ke).X_Led
            Key(ke).Y_Led = T.Key(ke).Y_Led
        Next
        Key_Macro = T.Key_Macro
        Elenco_Macro = T.Elenco_Macro
        Seriali = T.Seriali
        ' Same per-port loop as in New(). Every per-port array is copied at the same index, and a
        ' fresh StrutturaSeriale is created for each slot.
        For IC As Byte = 0 To 5
        Protocolli(IC) = T.Protocolli(IC)
            'NUOVE VARIABILI
            TimerVarExtCOM(IC) = T.TimerVarExtCOM(IC)                                                       'Listino la variabile che contiene il timer dei ComExt
            Com_T_Recover(IC) = T.Com_T_Recover(IC)
            Master_Delay(IC) = T.Master_Delay(IC)
            Slave_Delay(IC) = T.Slave_Delay(IC)
            ' A new object is used instead of assigning T.SerialiSet(IC), which would share the
            ' same instance between the copy and the source. Its nine fields are then copied by
            ' name.
            SerialiSet(IC) = New StrutturaSeriale
            SerialiSet(IC).Baud = T.SerialiSet(IC).Baud                                                     'Listino Velocità di comunicazione delle seriali
            SerialiSet(IC).Bits = T.SerialiSet(IC).Bits
            SerialiSet(IC).NrPlc = T.SerialiSet(IC).NrPlc
            SerialiSet(IC).Parita = T.SerialiSet(IC).Parita
            SerialiSet(IC).PlcAddr = T.SerialiSet(IC).PlcAddr
            SerialiSet(IC).PlcArea = T.SerialiSet(IC).PlcArea
            SerialiSet(IC).Protocollo = T.SerialiSet(IC).Protocollo
            SerialiSet(IC).Stops = T.SerialiSet(IC).Stops
            SerialiSet(IC).VtAddr = T.SerialiSet(IC).VtAddr
        Next
        ' Index 6 lies outside the 0 To 5 loop, so it is copied separately, as in New().
        TimerVarExtCOM(6) = T.TimerVarExtCOM(6)
        Can_T_Recover = T.Can_T_Recover
        Inputs = T.Inputs
        Outputs = T.Outputs
        NumType = T.NumType
        Clock = T.Clock
        Timers = T.Timers
        Counters = T.Counters
        Flags = T.Flags
        Data = T.Data
        SysFlag = T.SysFlag
        EncoInputs = T.EncoInputs
        Var_Form = T.Var_Form
        Var_Attr = T.Var_Attr
        Var_Dim = T.Var_Dim
        Page_Addr = T.Page_Addr
        Timer_Addr = T.Timer_Addr
        Counter_Addr = T.Counter_Addr
        EEProm = T.EEProm
        CanOpen = T.CanOpen
        LadderInterpretato = T.LadderInterpretato
        Versione_D = T.Versione_D
        Micro36109 = T.Micro36109
        DisplayColori = T.DisplayColori
        SettingsView = T.SettingsView
        NumExpa = T.NumExpa
        Zoom = T.Zoom
        Filtri_ORG = T.Filtri_ORG
        Timer_ORG = T.Timer_ORG
        Counter_ORG = T.Counter_ORG
        TxPagine = T.TxPagine
        TxPlc = T.TxPlc
        For i = 0 To 7
            AreaDisponibile(i) = T.AreaDisponibile(i)
        Next
        For i = 0 To 19
            Opzioni(i) = T.Opzioni(i)
        Next
        Password = T.Password
        Programmazione = T.Programmazione
        Descrizione = T.Descrizione
        All_Scroll = T.All_Scroll
        SetCaratteri = T.SetCaratteri
        MainCom = T.MainCom
        ComDelay = T.ComDelay
        ModeTermIniDelay = T.ModeTermIniDelay
        Ini_Page = T.Ini_Page
        TimePaginaIniz = T.TimePaginaIniz

        TCiclo = T.TCiclo
        Modem = T.Modem
        RxDelay485 = T.RxDelay485
        UserIntInibit = T.UserIntInibit
        Enco_0_Inibit = T.Enco_0_Inibit
        Enco_1_Inibit = T.Enco_1_Inibit
        TimerIntTime = T.TimerIntTime
        MultiPort = T.MultiPort
        MultiPlc = T.MultiPlc
        Beeper = T.Beeper
        BeepAlarm = T.BeepAlarm
        BeepEEprom = T.BeepEEprom
        Local = T.Local
        Pipeline = T.Pipeline
        NumKey = T.NumKey
        BackgroundAlarm = T.BackgroundAlarm
        ShowVersion = T.ShowVersion
        EnaPWM = T.EnaPWM
        WriteModeModbus = T.WriteModeModbus
        LedAlarm = T.LedAlarm
        Dac_Ena = T.Dac_Ena
        PipeHex = T.PipeHex
        AD7730_Polar = T.AD7730_Polar
        TimePID = T.TimePID
        DisplayRemoto = T.DisplayRemoto
        RemoteControl = T.RemoteControl
        CambioPaginaProgressivo = T.CambioPaginaProgressivo
        EnaEthernet = T.EnaEthernet
        AlarmKeys = T.AlarmKeys
        For IC As Byte = 0 To 1
            EnaMotorePasso(IC) = T.EnaMotorePasso(IC)
        Next
        Ena_Modem_Telit = T.Ena_Modem_Telit
        Ena_Inp_Filters = T.Ena_Inp_Filters
        LocalAlarmAddr = T.LocalAlarmAddr
        StoricoAllarmi = T.StoricoAllarmi
        IniWrDataEnable = T.IniWrDataEnable
        FinWrDataEnable = T.FinWrDataEnable
        SetFiltri = New List(Of Integer)
        ' Add(kf) only grows the list, and the next line overwrites that element with the source
        ' value. For a source of {5, 7}: Add(0) then set 5, Add(1) then set 7, giving {5, 7}.
        For kf = 0 To T.SetFiltri.Count - 1
            SetFiltri.Add(kf)
            SetFiltri(kf) = T.SetFiltri(kf)
        Next
        SetTimer = New List(Of Integer)
        ' The same grow-then-overwrite pattern is used for SetTimer, SetCounter and SetFonts, with
        ' 0, False and String.Empty as the placeholder values.
        For kt = 0 To T.SetTimer.Count - 1
            SetTimer.Add(0)
            SetTimer(kt) = T.SetTimer(kt)
        Next
        SetCounter = New List(Of Boolean)
        For kc = 0 To T.SetCounter.Count - 1
            SetCounter.Add(False)
            SetCounter(kc) = T.SetCounter(kc)
        Next
        SetFonts = New List(Of String)
        For tk = 0 To T.SetFonts.Count - 1
            SetFonts.Add(String.Empty)
            SetFonts(tk) = T.SetFonts(tk)
        Next

        'Espansioni
        Espansioni = T.Espansioni
        FlgDisplay = T.FlgDisplay
        FlgIndoor = T.FlgIndoor
        FlgOutdoor = T.FlgOutdoor

        ' Pipe_0 and Pipe_1 are copied together at the same index, four slots each.
        For IC As Byte = 0 To 3
            Pipe_0(IC) = T.Pipe_0(IC)
            Pipe_1(IC) = T.Pipe_1(IC)
        Next

        'Nuove variabili
        ProtoETH = T.ProtoETH
        ElencoProtoCan = T.ElencoProtoCan               'Sotto string: PROTO_CAN_OPEN,PROTO_CHLORIDE
        ElencoBaudCan = T.ElencoBaudCan                 'Sotto string: 0,4800,9600,19200,38400,76800,115200,125000,250000,500000,1000000
        ProtoCan = T.ProtoCan
        BaudCan = T.BaudCan
        'Stringhe CAN
        Guard_Time = T.Guard_Time
        Life_Time = T.Life_Time
        Sync_Num = T.Sync_Num
        Time_Update = T.Time_Update
        Time_Monitor = T.Time_Monitor
        'Nuove variabili
        VelocitaScrittura = T.VelocitaScrittura
        TimePWD = T.TimePWD
        ModePLCTerm = T.ModePLCTerm
        Ena_RTC = T.Ena_RTC
        Ena_ANA = T.Ena_ANA
        Ena_WeekProgs = T.Ena_WeekProgs
        StepSimul = T.StepSimul
        ConfigSerialInp = T.ConfigSerialInp
        For IC As Byte = 0 To 5
            SerInpTim(IC) = T.SerInpTim(IC)
            SerInpNum(IC) = T.SerInpNum(IC)
        Next
        Flg_Block_Simb = T.Flg_Block_Simb

        ' Copies the three FIFO pairs. IP_Addr is then copied over its four slots.
        For IC As Byte = 0 To 2
            FIFO_Data(IC) = T.FIFO_Data(IC)
            FIFO_Size(IC) = T.FIFO_Size(IC)
        Next
        For IC As Byte = 0 To 3
            IP_Addr(IC) = T.IP_Addr(IC)
        Next
        IP_Port = T.IP_Port
        TimeResetEth = T.TimeResetEth
        ' A plain integer copy, so the &H6000 default or any changed value carries over unchanged.
        StartLogAddr = T.StartLogAddr
        KS_552 = T.KS_552
    End Sub

End Class
''' <summary>
''' Classe per gestire i parametri di calibrazione della tastiera resistiva!
''' </summary>
''' <remarks></remarks>
Public Class ParamKey
    Public Nome As String
    Public Simbolico As String
    Public Operando As String
    Public Led As Boolean
    Public X1 As Integer
    Public X2 As Integer
    Public Y1 As Integer
    Public Y2 As Integer
    Public X_Led As Integer
    Public Y_Led As Integer
    ''' <summary>
    ''' Sets neutral defaults for one key. Operando is built from "KEY", the shared
    ''' Variabili_Costanti.Separatore and "00", the same pattern the PID and encoder classes use for
    ''' their "DATA" fields.
    ''' </summary>
    Public Sub New()
        Nome = "NONE"
        Simbolico = String.Empty
        Operando = "KEY" & Variabili_Costanti.Separatore & "00"
        Led = False
        X1 = 0
        Y1 = 0
        X2 = 0
        Y2 = 0
        X_Led = 0
        Y_Led = 0
    End Sub
End Class
''' <summary>
''' Describes one variable exchanged with another device. The meaning of OriginAddr, DataDest and
''' DimVar changes with the protocol, as their own comments show.
''' </summary>
Public Class StrutturaVariabileEsterna
    Public Nome As String               'Nome variabile
    Public Com As String                'Com da utilizzare
    Public NodeAddr As String           'Indirizzo del nodo ??  (per controllo al ricezione)
    Public OriginAddr As String         'Modbus:Indirizzo in memoria dove andare a leggere / Can Open:Indice
    Public DataDest As String           'Modbus:Locazione di memoria interna dove andare a copiare i dati / Can:00XX:byte da leggere data,dove scrivere i dati
    Public DimVar As String             'Modbus:Dimensione dell'area di memoria da leggere / Can:Tipo di variabile
    Public Attributo As Boolean         'True='R' e False='W'    
    Public RD_WR_Continua As Byte       '0=lettura, 1=scrittura 2=Continua lettura e scrittura
    'Can Open
    Public PosData As String
    'Can Open appoggio calcoli
    Public NumPDO As String
    Public SubIndice As String
    Public NumDataRead As String
    'PDO Reversed
    Public Long_Reve As Boolean
    Public Sub New()
        Nome = "EXT_VAR"
        ' This is the only default here that is not a constant. It calls
        ' Funzioni_Programma.CercaPrimaComDisponibile each time an instance is created, so the
        ' result depends on program state at that moment.
        Com = Funzioni_Programma.CercaPrimaComDisponibile()
        NodeAddr = "0"
        OriginAddr = "0"
        DataDest = "600"
        DimVar = "WORD_WIDE"
        ' Attributo True and RD_WR_Continua 0 both mean read according to the field comments, so a
        ' new variable starts as read-only in both fields consistently.
        Attributo = True
        RD_WR_Continua = 0
        'Can
        PosData = "0"
        'Can Open
        NumPDO = "0"
        SubIndice = "0"
        NumDataRead = "0"
        'PDO Nodo - Reversed Long
        Long_Reve = False

    End Sub
End Class
''' <summary>
''' Describes one CAN node. Param, IdPDO, NumBytePDO and AddrPDO are parallel four-slot arrays (0 to
''' 3) that share one index per entry.
''' </summary>
Public Class StrutturaNodoCan
    Public Nome As String
    Public Type As String                   'NUM_PLC
    Public EnaNodo As Boolean
    Public AddrNode As String        'Indirizzo del nodo
    'Lista parametri
    Public Param(3) As String
    Public IdPDO(3) As Boolean
    Public NumBytePDO(3) As String
    Public AddrPDO(3) As String

    Public Sub New()
        Nome = "NODO_CAN"
        Type = "0"
        EnaNodo = True
        AddrNode = "0"
        'Scrittura di default
        For IC As Byte = 0 To 3
            Param(IC) = "0"
            IdPDO(IC) = False
            NumBytePDO(IC) = "0"
            AddrPDO(IC) = "0"
        Next IC
    End Sub
End Class
''' <summary>
''' Describes one configuration value sent to a node. Unlike StrutturaVariabileEsterna, its Com
''' default is the constant "CAN_0" and is not looked up when the object is created.
''' </summary>
Public Class StrutturaVariabileConfig
    Public Nome As String               'Nome variabile
    Public Com As String                'Com da utilizzare Default 0
    Public Valore As String
    Public NodeAddr As String
    Public Indice As String
    Public SubIndice As String
    Public DimVar As String
    Sub New()
        Nome = "CONFIG_VAR"               'Nome variabile
        Com  = "CAN_0"
        Valore = "0"            ' Valore iniziale
        NodeAddr = "0"
        Indice = "0"             'Modbus:Indirizzo in memoria dove andare a leggere / Can Open:Indice
        SubIndice = "0"
        DimVar =  "WORD_WIDE"
    End Sub
End Class
''' <summary>
''' Settings of one serial port. StrutturaTerminale creates six of these, and its copy constructor
''' copies these nine fields by name, so a new field here must be added there as well.
''' </summary>
Public Class StrutturaSeriale
    Public Protocollo As String
    Public Baud As String           'Scrittura
    Public Parita As String         'Scrittura
    Public Bits As String           'Scrittura
    Public Stops As String          'Scrittura
    Public PlcAddr As String        'Scrittura
    Public VtAddr As String         'Scrittura
    Public PlcArea As String        'Scrittura
    Public NrPlc As String
    Sub New()
        Protocollo = "SLAVE"            'Scrittura
        Baud = "19200"                 'Scrittura
        Parita = "NO_PARITY"               'Scrittura
        Bits = "8"                      'Scrittura
        Stops = "1"                     'Scrittura
        PlcAddr = "1"                 'Scrittura
        VtAddr = "None"                 'Scrittura
        PlcArea = "0"                 'Scrittura
        NrPlc = "0"
    End Sub
End Class
''' <summary>
''' One expansion module's settings. It is enabled by default, with a fixed type string and analog
''' value.
''' </summary>
Public Class StrutturaEspansioni
    Public TypeExpa As String           'Scrittura 
    Public EnaExpa As Boolean
    Public DataAnalog As String         'Scrittura
    Sub New()
        TypeExpa = "DLC 0808"
        EnaExpa = True
        DataAnalog = "1000"             'Scrittura
    End Sub
End Class
''' <summary>
''' One PID channel. Field has nine slots (0 to 8), matching the 0 To 8 loop below.
''' </summary>
Public Class StrutturaCanalePID
    Public EnaChPid As Boolean
    Public RegTemp As Boolean
    Public EnaActDAC As Boolean
    Public Field(8) As String
    Sub New()
        EnaChPid = False
        RegTemp = False
        EnaActDAC = False
        ' Every field starts as "DATA", the shared separator and "00", the same operand pattern
        ' ParamKey uses with "KEY".
        For IC = 0 To 8
            Field(IC) = "DATA" & Variabili_Costanti.Separatore & "00"
        Next
    End Sub
End Class
''' <summary>
''' One encoder channel. It is enabled by default, and Field has two slots filled by the 0 To 1
''' loop.
''' </summary>
Public Class StrutturaEncoders
    Public EnaChEnco As Boolean
    Public MonoBidi As Boolean
    Public Field(1) As String
    Sub New()
        EnaChEnco = True
        MonoBidi = False
        For IC = 0 To 1
            Field(IC) = "DATA" & Variabili_Costanti.Separatore & "00"
        Next
    End Sub
End Class
''' <summary>
''' One weekly program. Start and end times are "HH:MM" text, and Dow is a fixed seven-character
''' string.
''' </summary>
Public Class StrutturaWeekProg
    Public EnaWeekProg As Boolean
    Public OraIniziale As String
    Public OraFinale As String
    Public Dow As String
    Sub New()
        EnaWeekProg = False
        OraIniziale = "00:00"
        OraFinale = "00:00"
        ' Seven zero characters, so Dow has a fixed length of seven.
        Dow = "0000000"
    End Sub
End Class
''' <summary>
''' Settings of one data log, all held as strings except the flash flag and the titles array.
''' </summary>
Public Class StrutturaLog
    Public Log_Start As String
    Public Log_Stop As String
    Public Log_Time As String
    Public Log_Dim As String
    Public Log_In_Flash As Boolean
    Public Log_Titles()  As String
    Sub New()
        Log_Start = "0"
        Log_Stop = "0"
        Log_Time = "0"
        Log_Dim = "0"
        Log_In_Flash = False
        ' Log_Titles is declared without bounds and would be Nothing. Resizing it to 0 leaves an
        ' empty array, so Length and For Each work on a new object without a null check.
        Array.Resize(Log_Titles, 0)
    End Sub
End Class
''' <summary>
''' One TCP client slot. It is enabled by default, and its timer, address and type are stored as
''' numeric strings.
''' </summary>
Public Class StrutturaSlotTcpClient
    Public Nome As String
    Public Enabled As Boolean
    Public Var_Id As String
    Public Sensor_Id As String
    Public E_Mode As String
    Public Timer_Sec As String
    Public Mem_Address As String
    Public Mem_Type As String
    Public Sub New()
        Nome = "SLOT"
        Enabled = True
        Var_Id = "0"
        Sensor_Id = "0"
        E_Mode = "1" 'Lettura
        Timer_Sec = "10" '10 secondi
        Mem_Address = "1000"
        Mem_Type = "1"
    End Sub
End Class
''' <summary>
''' One MQTT JSON entry. Data_Wide uses the same "WORD_WIDE" token as DimVar in the variable
''' classes, and the two timers, digit count and decimal count are numeric strings.
''' </summary>
Public Class StrutturaMqttListJson

    Public Nome As String
    Public Testo As String
    Public Data_Addr As String
    Public Data_Wide As String
    Public Data_Timer As String
    Public Log_Timer As String
    Public Dig As String
    Public Dec As String
    Public Sub New()
        Nome = "SLOT"
        Testo = String.Empty
        Data_Addr = "4100"
        Data_Wide = "WORD_WIDE"
        Data_Timer = "1100"
        Log_Timer = "30"
        Dig = "3"
        Dec = "0"
    End Sub
End Class
