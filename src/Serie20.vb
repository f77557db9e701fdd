'Definizione strutture interne
Public Class BaseS20
    Public ORG As String = "000000"
    Public Dimensione As Integer = 0
End Class
Public Class StrutturaArrayListS20
    Inherits BaseS20

    Public PtrLang_List As String = "00000000"
    Public PtrPage_List As String = "00000000"
    Public PtrAlrm_List As String = "00000000"
    ''' <summary>
    ''' Declaring upper bound -1 creates empty arrays, so Length is zero rather than the field being
    ''' Nothing.
    ''' </summary>
    Public PtrLang(-1) As String
    Public PtrPage(-1) As String
    Public PtrAlrm(-1) As String
End Class
