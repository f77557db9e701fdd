''' <summary>
''' Plain data classes for a network of components and for the display cursor: a network holds its
''' size, title, flags, line comments and a nested list of components; a function block is a network
''' with a Fixed flag and its own variable list; and each component keeps four operand slots with
''' per-slot format flags, contact sides, online values and function-block values. Field
''' initialisers and the component constructor give every instance its defaults, so a new object
''' needs no further setup.
''' </summary>
Public Class StrutturaNetwork
    Public Nome As String = String.Empty
    Public Dimensione_X As Integer = 6
    Public Dimensione_Y As Integer = 0
    Public Titolo As String = "Net"
    Public Commento As String = String.Empty
    Public Mascherato As Boolean = False
    Public Read_Only As Boolean = False
    Public Posizione As Integer = 0
    Public CommentiLinea As New List(Of String)
    ''' <summary>
    ''' Nested list: each inner list is one group of components, and the constructor leaves both
    ''' lists empty.
    ''' </summary>
    Public Componenti As New List(Of List(Of StrutturaComponente))

    Public Sub New()
        Me.CommentiLinea.Clear()
        Me.Componenti.Clear()
    End Sub
End Class
Public Class StrutturaFunctionBlock
    Inherits StrutturaNetwork

    Public Fixed As Boolean = False
    Public ElencoVarFB As New List(Of StrutturaVariabileFunctionBlock)
End Class
Public Class StrutturaVariabileFunctionBlock
    Inherits StrutturaOperandi

    Public Tipo As String = "INPUT"
    ''' <summary>
    ''' The default operand is built from DATA, the shared Separatore and 00 when each instance is
    ''' created.
    ''' </summary>
    Public Operando As String = "DATA" & Separatore & "00"
End Class
Public Class StrutturaComponente
    Public Commento As String 'Aggiunto
    Public Indirizzo As String
    Public Mascherato As Boolean 'Boolean = True Interruttore ON Boolean = False Interruttore OFF
    Public Incondizionato As Boolean 'Forzatura aggiunta 02/03/2008
    Public Fronte As Integer
    ''' <summary>
    ''' Upper bound 3 gives four slots, 0 to 3, matching the parallel arrays below and the
    ''' constructor loop.
    ''' </summary>
    Public Data(3) As String
    '..........Temporaneo
    Public DecHex(3) As Boolean
    Public ConSegno(3) As Boolean
    Public Puntatore(3) As Boolean
    '................
    Public Contact_Bottom As Boolean
    Public Contact_Left As Boolean
    Public Contact_Right As Boolean
    Public Contact_Top As Boolean
    ''' <summary>
    ''' The constructor sets -1, outside the 0 to 49 range in the comment.
    ''' </summary>
    Public Strumento As Integer 'Contatto Normalmente Aperto 'Numero intero da 0 a 49
    Public BitMap As Integer
    Public CompImage As Image

    Public StatoOnline As Boolean
    Public RefreshOnline As Boolean
    Public ValueDataOnline(3) As Long
    'Parametri aggiunti per gestione blocchi funzionali
    Public CasellaFunzione As Integer
    Public ElencoValInpFB(0) As String
    Public ElencoValOutFB(0) As String

    Public Sub New()
        Me.Commento = String.Empty
        Me.Indirizzo = String.Empty
        Me.Mascherato = False
        Me.Incondizionato = False
        Me.Fronte = 0
        '=================================================================
        '----Aggiunto----
        For X As Integer = 0 To 3
            Me.Data(X) = String.Empty
            ' Every operand slot defaults to DecHex True, with its sign and pointer flags False.
            Me.DecHex(X) = True
            Me.ConSegno(X) = False
            Me.Puntatore(X) = False
            Me.ValueDataOnline(X) = 0
        Next
        '================================================================
        Me.Contact_Bottom = False
        Me.Contact_Left = False
        Me.Contact_Right = False
        Me.Contact_Top = False
        Me.Strumento = -1
        Me.BitMap = 1
        Me.CompImage = Nothing
        '-----------------------------------  
        Me.StatoOnline = True
        Me.RefreshOnline = True
        Me.CasellaFunzione = 0
    End Sub
End Class
Public Class StrutturaCursoreDisplay
    Public Row As Integer = 0
    Public Col As Integer = 0
    Public DimRow As Integer = 1
    Public DimCol As Integer = 1
End Class
