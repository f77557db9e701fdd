''' <summary>
''' Plain data holders for S20 structures: alarm and page records, page variables, variables, string
''' variables, general settings and images. A page is an alarm record extended with keys, LEDs, menu
''' and variable pointers, and several records inherit ORG and Dimensione from BaseS20. Pointer
''' fields are strings defaulting to eight zero characters, and arrays declared with upper bound -1
''' start empty.
''' </summary>
Public Class StrutturaAllarmeS20
    Inherits BaseS20

    Public Testo As String = String.Empty
    Public PtrText As String = "00000000"
    Public PtrFun As String = "00000000"
    Public PtrObj As String = "00000000"
    Public NumText As Integer = 0 'aggiunto
    Public NumFun As Integer = 0 'aggiunto
    Public NumObj As Integer = 0 'aggiunto
    ''' <summary>
    ''' Upper bound 0 gives one slot, initially Nothing, unlike the empty arrays elsewhere in these
    ''' records.
    ''' </summary>
    Public PtrTextGraph(0) As String
    Public Oggetto As New List(Of StrutturaOggetto)
End Class
Public Class StrutturaPaginaS20
    Inherits StrutturaAllarmeS20

    Public Attribute As String = "0000"
    Public LedIniziali As String = "00000000"
    Public PtrVars As String = "00000000"
    Public PtrKeyP As String = "00000000"
    Public PtrKeyR As String = "00000000"
    Public PtrKeyS As String = "00000000"
    Public nVars As String = "00"
    Public VarPagina(-1) As StrutturaVarPaginaS20
    ''' <summary>
    ''' Two entries of four zero characters from the start, while KeyMask below holds two entries of
    ''' eight.
    ''' </summary>
    Public KeyMaskKey() As String = {"0000", "0000"}
    Public KeyMask() As String = {"00000000", "00000000"}
    Public Key(-1) As StrutturaPulsante
    Public PtrMenu As String = "00000000"
    Public NumKeyTouch As Integer = 0
    Public PtrKeysGraph(-1) As String 'aggiunto
End Class
Public Class StrutturaVarPaginaS20
    Public xPos As String = "00"
    Public yPos As String = "00"
    Public ptrVarPagina As String = "00000000"
    Public IdVar As Integer = 0
End Class
''' <summary>
''' Not derived from BaseS20: it declares its own Dimensione and ORG, and ORG here starts empty
''' rather than six zeros.
''' </summary>
Public Class StrutturaVarS20
    Public Dimensione As Integer = 0 '-------------Da qui
    Public ORG As String = String.Empty
    Public Address As String = String.Empty
    Public DecDig As String = String.Empty
    Public FormWide As String = String.Empty
    Public DimArea As String = String.Empty
    Public PlcAddr As String = String.Empty
    Public Attribute As String = String.Empty 'Aggiunto
    Public MinVar As String = String.Empty 'Aggiunto
    Public MaxVar As String = String.Empty
    Public s_Min As String = String.Empty 'Aggiunto
    Public s_Max As String = String.Empty 'Aggiunto
    Public t_Min As String = String.Empty 'Aggiunto
    Public t_Max As String = String.Empty 'Aggiunto
    Public Pointer As String = String.Empty
    Public Ind_Address As String = String.Empty
    Public Array_Dim As String = String.Empty
    Public BitIndex As Integer = 0
    Public ptrVarObj(-1) As String
End Class
Public Class StrutturaVarStringS20
    Inherits BaseS20

    Public Testo As String = String.Empty
    Public IdVar As Integer = 0
    Public IdBit As Integer = 0
End Class
''' <summary>
''' Also standalone, with every field starting as an empty string.
''' </summary>
Public Class StrutturaGeneraliS20

    Public ORG As String = String.Empty
    Public Ini_Page As String = String.Empty
    Public Ini_Delay As String = String.Empty
    Public n_Lang As String = String.Empty
    Public n_Pages As String = String.Empty
    Public n_All As String = String.Empty
    Public TCiclo As String = String.Empty 'Aggiunto
    Public LocalAlrAd As String = String.Empty 'Aggiunto
End Class
Public Class StrutturaImmaginiS20
    Inherits BaseS20

    Public IdObj As Integer = 0
    ''' <summary>
    ''' Row and column counts are kept as strings starting at 0; Used and Cut start False.
    ''' </summary>
    Public NRow As String = "0"
    Public NCol As String = "0"
    Public Mappa As String = String.Empty
    Public Used As Boolean = False
    Public Cut As Boolean = False
End Class
