Option Compare Text

Public Class StrutturaPaginaText

    'STRUTTURA DEI DATI PER IL FILE DI TESTO
    Public IdPagina As Integer = 0
    Public NomePagina As String = "Pag"
    Public Attributi As String = "2"
    Public Pulsanti As New List(Of StrutturaPulsante)
    Public Variabili As New List(Of StrutturaVariabilePagina)
    Public Testo As New Dictionary(Of Integer, String)

End Class

Public Class StrutturaAllarmeText

    'STRUTTURA DEI DATI PER IL FILE DI TESTO
    Public Enable As Boolean = False
    Public IdAllarme As Integer = 0
    Public NomeAllarme As String = "Alr"
    Public ViewAllarme As Boolean = False
    Public Testo As New Dictionary(Of Integer, String)

End Class

Public Class StrutturaPaginaGrafica

    'STRUTTURA DEI DATI PER IL FILE GRAFICO
    Public IdPagina As Integer = 0
    Public NomePagina As String = "Pag"
    Public Attributi As String = "2"
    Public Pulsanti As New List(Of StrutturaPulsante)
    Public ColoreSfondo As Color = Color.Black
    Public ColoreEditorVar As Color = Color.White
    Public ColoreGriglia As Color = Color.White
    Public Oggetto As New List(Of StrutturaOggetto)

End Class

Public Class StrutturaAllarmeGrafico

    'STRUTTURA DEI DATI PER IL FILE GRAFICO
    Public Enable As Boolean = False
    Public IdAllarme As Integer = 0
    Public NomeAllarme As String = "Alr"
    Public ColoreSfondo As Color = Color.Blue
    Public ColoreCornice As Color = Color.Aqua
    Public ColoreScritta As Color = Color.Yellow
    Public ColoreSfondoScritta As Color = Color.Red
    Public ColoreGriglia As Color = Color.White
    Public Oggetto As New List(Of StrutturaOggetto)

End Class

Public Class StrutturaOggetto

    'DEFINIZIONI COMUNI
    Public IdObj As Integer = 0
    Public Tipo As Integer = 3
    Public Modo As String = "DRAW"
    Public X As Integer = 0
    Public Y As Integer = 0
    Public Width As Integer = 0
    Public Height As Integer = 0

    'DEFINIZIONI CERCHIO
    Public Spicchi(7) As Boolean
    Public Spessore As Integer = 1

    'COLORI DELL'OGGETTO
    Public ForeColor As Color = Color.Black  'Colore primo piano
    Public BackColor As Color = Color.White  'Colore di sfondo
    Public BoxColor As Color = Color.Red     'Colore del bordo
    Public GraphColor As Color = Color.Yellow 'Colore del grafico

    'DEFINIZIONI TESTO
    Public FontText As Integer = 0
    Public IdVar As Integer = 0     'Definisce l'id variabile
    ''' <summary>
    ''' Starts empty. Unlike StrutturaTestoKeyTouch, no per-language entries are created here.
    ''' </summary>
    Public Testo As New Dictionary(Of Integer, StrutturaTestoGraph)

    'DEFINIZIONI PULSANTE
    Public DimCarattere As String = "D11"
    Public FormaCursore As Integer = 0
    Public DataSavePos As String = "1000"
    Public Code As Integer = 0
    Public KeyTouch As New List(Of StrutturaPulsanteTouch)
    Public ptrObjPagina As String = "00000000"    'Puntatore a qunado il Touch non ha immagine associata

    'DEFINIZIONI VARIABILI
    Public Grandezza As String = "D11"     'Variabile per le lettere (D11 BOLD)
    Public BOX As Boolean = False
    Public LAMPEGGIO As Boolean = False
    Public COL_DINAMICO As Boolean = False

    'DEFINIZIONI PER MENU TENDINE
    Public ItemMenuTendina As New List(Of StrutturaItemMenuTendina)

    Public Sub New()
        For i = 0 To 7
            Spicchi(i) = True
        Next
    End Sub

End Class

Public Class StrutturaItemMenuTendina

    'Questa classe serve per gli item menu tendina
    Public TextMenu As New Dictionary(Of Integer, String)
    Public NumSottomenu As Integer = 0

End Class

Public Class StrutturaPulsanteTouch
    Inherits StrutturaPulsante


    ''' <summary>
    ''' PtrKeyText has a single element that the constructor never sets. It stays Nothing until
    ''' assigned, unlike Immagini and ImagePointer.
    ''' </summary>
    Public PtrKeyText(0) As String
    Public Immagini(1) As String
    Public ImagePointer(1) As String
    Public TextMenu As New Dictionary(Of Integer, String)
    Public TextTouch As New List(Of StrutturaTestoKeyTouch)


    ''' <summary>
    ''' The base StrutturaPulsante constructor runs before this one, so Macro, PaginaDATA,
    ''' ValoreBit, IndPLC and PortaCOM are already filled when this loop sets the two image slots.
    ''' </summary>
    Public Sub New()
        For i = 0 To 1
            Immagini(i) = String.Empty
            ImagePointer(i) = "00000000"
        Next
    End Sub

End Class

Public Class StrutturaTestoKeyTouch
    Public IdText As Integer = 0
    Public Testo As New Dictionary(Of Integer, StrutturaTestoGraph)
    Public X As Integer = 0
    Public Y As Integer = 0
    Public Height As Integer = 0
    Public DimCarattere As String = "D11"
    Public Modo As String = "DRAW"

    ''' <summary>
    ''' One StrutturaTestoGraph is created per language, keyed 0 to Lingue.Count - 1, using the
    ''' count at construction time. Languages added later get no entry here, and with no languages
    ''' Testo stays empty.
    ''' </summary>
    Sub New()
        For i = 0 To Lingue.Count - 1
            Testo.Add(i, New StrutturaTestoGraph)
        Next
    End Sub
End Class

Public Class StrutturaTestoGraph
    Public Testo As String = String.Empty
    Public ForeColor As Color = Color.Black
    Public BackColor As Color = Color.White
    Public FontText As Integer = 0
    Public Width As Integer = 0
    Public X_Lang As Integer = -1
    Public Y_Lang As Integer = -1
    Public Dim_Lang As String = "D11"    'utilizzata se si seleziona il ridimensionamento automatico
End Class

Public Class StrutturaVariabilePagina

    'STRUTTURA DEI DATI PER IL FILE TXT CON LE VARIABILI DELLE PAGINE
    Public IdVar As Integer = 0
    Public Riga As Integer = 0
    Public Colonna As Integer = 0

End Class

Public Class StrutturaVariabile

    'FILE TXT VARIABILI
    Public IdVar As Integer = 0
    Public Descrizione As String = String.Empty
    Public Nome As String = "Var"      'In numerazione Hex
    Public TipoVar As String = String.Empty
    Public AreaVar As String = "None"
    ''' <summary>
    ''' These If defaults are evaluated for every new instance. They follow Terminale.Plc and the
    ''' main COM settings at that moment, and later changes to Terminale do not update existing
    ''' variables.
    ''' </summary>
    Public IndirizzoVar As String = If(Terminale.Plc, "DATA" & Separatore & "00", "00")     'in Hex o DATA%%
    Public Minimo As String = "0"
    Public Massimo As String = "0"
    ''' <summary>
    ''' With a PLC terminal the port is "INTERNAL" and the address at 188 is "1". Otherwise both
    ''' come from the main COM settings.
    ''' </summary>
    Public ComPort As String = If(Terminale.Plc, "INTERNAL", Terminale.MainCom)     'Porta COM utilizzata
    Public IndStrumento As String = "0"     'Indirizzo Modbus Strumento
    Public IndPLC As String = If(Terminale.Plc, "1", CercaIndirizzoMainCom)                'Per le var su PLC
    Public Dimensione As String = "WORD_WIDE"     'per il salvataggio su UPS (Bit_Width+Dimension):aggiunta variabile
    Public CifreIntere As String = "1"      'Parametro nuovo!!!
    Public CifreDecimali As String = "0"      'Parametro nuovo!!!
    Public Bit_Index As String = "0"   'meglio Index, indice utilizzato per gestire le variabili di 8 e 32 bit del PLC => piu' spazio occupato
    Public UpdateTime As String = "0"     'Modificato nel TPM...prima BLE=7, ora aumenta la durata del PLC...
    Public Num_Curve As String = "1"     'Parametri nuovi per la gestione dei GRAFICI X-Y
    Public Num_Ref As String = "0"
    Public DivAsseX As String = "0"
    Public DivAsseY As String = "0"
    Public Ref_0 As String = "0"
    Public Ref_1 As String = "0"

    Public ENA As Boolean = True
    Public RFS As Boolean = True
    Public INIBIT As Boolean = False
    Public PWD As Boolean = False
    Public REMOTE As Boolean = False
    Public RIC As Boolean = False
    Public SWAP As Boolean = False
    Public IMM As Boolean = False
    Public OMR_HEX As Boolean = False
    Public HIDDEN As Boolean = False
    Public INDEX As Boolean = False
    Public ENG As Boolean = False
    Public SCALE As Boolean = False

    Public IndIndice As String = "0"   'Indirizzo del nuovo indice
    Public NumElementi As String = "0"    'Numero degli elementi del nuovo indice
    'Parametri piu' as unita' di misura
    Public ValEngX As String = "0"
    Public ValEngY As String = "1"
    Public ValEngZ As String = "0"
    'Parametri tipo scaling
    Public ScaleValZero As String = "0"
    Public ScaleValRef As String = "0"
    Public ScaleBitZero As String = "0"
    Public ScaleBitRef As String = "0"
    'Parametro disgregato
    Public NormInv As Boolean = False
    Public DecHex As Boolean = True
    Public Obj2D3D As Boolean = False       'Determina se la variabile e' assegnata agli oggetti 2D o 3D

    'MULTILINGUA
    Public ElencoImmaginiV(-1) As String
    Public ElencoImmaginiF(-1) As String
    Public LingueStr As New List(Of StrutturaVarStr)

End Class

''' <summary>
''' Inherits every variable default, including the Terminale-dependent ones, and adds the page,
''' object and rectangle where the variable is placed.
''' </summary>
Public Class StrutturaVariabileCompila
    Inherits StrutturaVariabile

    'FILE BIN compilati...
    Public IdPag As Integer = 0
    Public IdObj As Integer = 0
    Public X As Integer = 0
    Public Y As Integer = 0
    Public W As Integer = 0
    Public H As Integer = 0

End Class

Public Class StrutturaPulsante

    Public IdKey As Integer = 0
    Public Nome As String = "NONE"
    ''' <summary>
    ''' Each of these arrays has two elements, 0 and 1. The constructor fills all of them, so none
    ''' is Nothing after construction.
    ''' </summary>
    Public Macro(1) As String
    Public PaginaDATA(1) As String    'Pagine e Dati associati al tasto
    Public ValoreBit(1) As String      'valore associato BIT della pagina/DATA
    Public IndPLC(1) As String     'indirizzo PLC associato
    Public StatoLed As Boolean = False    'Stato del led del tasto
    Public PortaCOM(1) As String    'Porta due associata
    Public Trasparente As Boolean = False

    ''' <summary>
    ''' IndPLC and PortaCOM read Terminale when the key is created. A PLC terminal gives "1" and
    ''' "INTERNAL"; otherwise they take CercaIndirizzoMainCom and Terminale.MainCom.
    ''' </summary>
    Public Sub New()
        For i = 0 To 1
            Macro(i) = "MAC_NULL"
            PaginaDATA(i) = "0"
            ValoreBit(i) = "0"
            IndPLC(i) = If(Terminale.Plc, "1", CercaIndirizzoMainCom)
            PortaCOM(i) = If(Terminale.Plc, "INTERNAL", Terminale.MainCom)
        Next
    End Sub

End Class

Public Class StrutturaVarStr

    ''' <summary>
    ''' Bounds of -1 give empty arrays, not Nothing, so Length starts at 0.
    ''' </summary>
    Public ElencoStringheV(-1) As String
    Public ElencoStringheF(-1) As String

End Class

Public Class StrutturaFunzioniLadder

    Public Nome As String = String.Empty
    Public Num_Dati As Integer = 0
    Public Incondizionato As Boolean = True
    ''' <summary>
    ''' Operandi(3) and Commento(3) each hold four elements, 0 to 3. The constructor sets all of
    ''' them to String.Empty, so none is Nothing.
    ''' </summary>
    Public Operandi(3) As String
    Public FlgUscita As Boolean = False
    Public GruppoIstruzioni As Integer = 0
    Public Commento(3) As String
    Public Codice As String = "00"
    Public DATALong As Boolean = False
    Public FlgAND As Boolean = False
    Public Puntatori As Boolean = False

    Public Sub New()
        For x = 0 To 3
            Operandi(x) = String.Empty
        Next
        For x = 0 To 3
            Commento(x) = String.Empty
        Next
    End Sub

End Class

Public Class StrutturaOperandi

    'FILE SIMBOLI
    Public Indirizzo As String = String.Empty    'max 8 caratteri
    Public Simbolico As String = String.Empty       'max 8 caratteri
    Public Commento As String = String.Empty   'stringa di commento

End Class

Public Class StrutturaVarDebug

    'STRUTTURA DEI DATI PER IL FILE TXT DEBUGGER
    Public Indirizzo As String = "DATA" & Separatore & "00"
    Public Tipo As String = "WORD"
    Public Dimensione As String = "WORD_WIDE"

End Class

Public Class StrutturaTabelleMOVT

    'TABELLE DEL SIMULATORE DI IOS
    Public Nome As String = "Tab"    'Nome della tabella
    ''' <summary>
    ''' A one-element array holding only index 0. The constructor sets it to "0", so it is never
    ''' Nothing after construction.
    ''' </summary>
    Public Valore(0) As String     'Valore delle variabile alla pagina 0

    Public Sub New()
        Valore(0) = "0"
    End Sub

End Class

Public Class StrutturaTabelleHTML

    'TABELLE HTML
    Public Indirizzo As String = "DATA" & Separatore & "00"
    Public Testo As String = "DATA" & Separatore & "00"
    Public ENA_Write As Boolean = True
    Public Dimensione As String = "WORD_WIDE"

End Class

Public Class StrutturaINPSimulatore

    'INPUT GENERICI DEL SIMULATORE
    Public Nome As String = "INP"    'Nome dell'input
    Public Sync As Boolean = False    'Se sincronizzato con la navigazione
    ''' <summary>
    ''' A one-element array that the constructor sets to "0".
    ''' </summary>
    Public Valore(0) As String     'Valore del PPS

    Public Sub New()
        Valore(0) = "0"
    End Sub

End Class

''' <summary>
''' Each drawable type must supply Draw. The properties store values exactly as given, with no
''' checks or change notification.
''' </summary>
Public MustInherit Class GraphItem
    Private _ForeColor As Color
    Private _BackColor As Color
    Private _Font As Integer
    Private _Dimension As String
    Private _Flg_Text As Boolean

    Public MustOverride Sub Draw(ByVal G As Graphics)

    Public Property ForeColor() As Color
        Get
            Return Me._ForeColor
        End Get
        Set(ByVal Value As Color)
            Me._ForeColor = Value
        End Set
    End Property

    Public Property BackColor() As Color
        Get
            Return Me._BackColor
        End Get
        Set(ByVal Value As Color)
            Me._BackColor = Value
        End Set
    End Property

    Public Property Font() As Integer
        Get
            Return Me._Font
        End Get
        Set(ByVal Value As Integer)
            Me._Font = Value
        End Set
    End Property

    Public Property Dimension() As String
        Get
            Return Me._Dimension
        End Get
        Set(ByVal Value As String)
            Me._Dimension = Value
        End Set
    End Property

    Public Property Flg_Text() As Boolean
        Get
            Return Me._Flg_Text
        End Get
        Set(ByVal Value As Boolean)
            Me._Flg_Text = Value
        End Set
    End Property

End Class
