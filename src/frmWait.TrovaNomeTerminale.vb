' Translates raw terminal data into readable names: a terminal id string becomes Terminale.Nome,
' and button bitmasks become key labels. TrovaNumeroPulsantiAttivi splits a mask into its single
' set bits, storing each as a power of two in the shared TastiMask array. TrovaIdPulsanteKey and
' TrovaIdPulsanteKeyF each map one such power of two to a label. TrovaIdPulsanteKey reads
' Terminale.Nome, which TrovaNomeTerminale sets, so its labels are right for a terminal only once
' that name is set. Option Compare Text makes the string comparisons here, including the Select
' Case on the id and the tests against "GTK_240", case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmWait
Inherits KryptonForm
    '******************************************************************************
    ' Metodo   : MessaggioErrore
    '******************************************************************************
    Public Sub MessaggioErrore(ByVal TmpMsg As String, ByVal TmpTit As String)
        ' Stores the message text and title, closes Reader, and sets FlgOK to False and FlgClose
        ' to True. Reader must already be assigned, because Close is called on it with no check
        ' for Nothing.
        Messaggio = TmpMsg                                       'messaggio da visualizzare (picture / label)
        Titolo = TmpTit                                          'titolo del messaggio di errore
        Reader.Close()
        FlgOK = False
        FlgClose = True
    End Sub
    '******************************************************************************
    ' Metodo   : TrovaNomeTerminale
    '******************************************************************************
    Public Function TrovaNomeTerminale(ByVal idTerminale As String) As Boolean
        ' The id is matched as a whole string, so "15" does not match "0015". Ids absent from the
        ' table, such as "0004" or "0067", fall to Case Else.
        With Terminale
            Select Case idTerminale
                Case "0001" : .Nome = "VTM_804"             '0001
                Case "0002" : .Nome = "VTP_402"             '0002
                Case "0003" : .Nome = "VTM_322"             '0003
                Case "0005" : .Nome = "VTS_804"             '0005
                Case "0007" : .Nome = "VTF_804"             '0007
                Case "0008" : .Nome = "VTF_1604"            '0008
                Case "0009" : .Nome = "GT_128"              '0009
                Case "0010" : .Nome = "GTS_240"             '0010
                Case "0011" : .Nome = "GT_64"               '0011
                Case "0013" : .Nome = "VTT_402"             '0013
                Case "0015" : .Nome = "GTK_240"             '0015
                Case "0016" : .Nome = "VTP_322"             '0016
                Case "0017" : .Nome = "GTP_64"              '0017
                Case "0018" : .Nome = "MX_24"               '0018
                Case "0019" : .Nome = "MX_44"               '0019
                Case "0020" : .Nome = "VTP_804"             '0020
                Case "0021" : .Nome = "GTP_128"             '0021
                Case "0022" : .Nome = "DMX_32"              '0022
                Case "0023" : .Nome = "TSP_128"             '0023
                Case "0024" : .Nome = "DMX_16"              '0024
                Case "0025" : .Nome = "DMX_30R"             '0025
                Case "0027" : .Nome = "DMX_20"              '0027
                Case "0028" : .Nome = "GTS_128"             '0028
                Case "0029" : .Nome = "VTP_403"             '0029
                Case "0030" : .Nome = "DMX_30S"             '0030
                Case "0031" : .Nome = "GTP_80"              '0031
                Case "0032" : .Nome = "DMX_19"              '0032
                Case "0033" : .Nome = "KS_381S"             '0033
                Case "0034" : .Nome = "DMX_30DR"            '0034
                Case "0035" : .Nome = "DMX_30DS"            '0035
                Case "0036" : .Nome = "DMX_19D"             '0036
                Case "0037" : .Nome = "KS_381M"             '0037
                Case "0038" : .Nome = "KS_391"              '0038
                Case "0039" : .Nome = "PAN_16D"             '0039
                Case "0040" : .Nome = "GTS_128D"            '0040
                Case "0041" : .Nome = "KS_392"              '0041
                Case "0042" : .Nome = "KS_381C"             '0042
                Case "0043" : .Nome = "GTS_240D"            '0043
                Case "0044" : .Nome = "KS_367D"             '0044
                Case "0045" : .Nome = "KS_395D"             '0045
                Case "0046" : .Nome = "TSP_240"             '0046
                Case "0047" : .Nome = "TSP_128D"            '0047
                Case "0048" : .Nome = "VTP_403D"            '0048
                Case "0049" : .Nome = "KS_391M"             '0049
                Case "0050" : .Nome = "KS_392M"             '0050
                Case "0051" : .Nome = "DMX_32D"             '0051
                Case "0053" : .Nome = "DMX_16D"             '0053
                Case "0054" : .Nome = "TSP_350"             '0054
                Case "0055" : .Nome = "KS_407"              '0055
                Case "0056" : .Nome = "KS_405D"             '0056
                Case "0057" : .Nome = "KS_408C"             '0057
                Case "0058" : .Nome = "KS_405M"             '0058
                Case "0059" : .Nome = "KS_392I"             '0059
                Case "0060" : .Nome = "KS_405P"             '0060
                Case "0061" : .Nome = "KS_408"              '0061
                Case "0062" : .Nome = "KS_414P"             '0062
                Case "0063" : .Nome = "KS_412R"             '0063
                Case "0064" : .Nome = "TSP_570"             '0064
                Case "0065" : .Nome = "KS_413"              '0065
                Case "0066" : .Nome = "KS_414A"             '0066
                Case "0068" : .Nome = "KS_427"              '0068
                Case "0069" : .Nome = "KS_381N"             '0069
                Case "0070" : .Nome = "KS_433R"             '0070
                Case "0071" : .Nome = "KS_433S"             '0071
                Case "0072" : .Nome = "DMX_40"              '0072
                Case "0073" : .Nome = "KS_441"              '0073
                Case "0074" : .Nome = "KS_438"              '0074
                Case "0075" : .Nome = "KS_443"              '0075
                Case "0076" : .Nome = "KS_444"              '0076
                Case "0077" : .Nome = "KS_405AD"            '0077
                Case "0078" : .Nome = "KS_456"              '0078
                Case "0079" : .Nome = "KS_433Q"             '0079
                Case "0080" : .Nome = "KS_457"              '0080
                Case "0081" : .Nome = "SEM"                 '0081
                Case "0082" : .Nome = "KS_467"              '0082
                Case "0083" : .Nome = "KS_391N"             '0083
                Case "0084" : .Nome = "KS_412B"             '0084
                Case "0086" : .Nome = "KS_443R"             '0086
                Case "0090" : .Nome = "KS_391O"             '0090
                ' An unknown id returns False before anything is assigned, so Terminale.Nome keeps
                ' whatever value it had before the call.
                Case Else : Return False
            End Select
        End With
        ' This line is reached only after a Case has assigned a name, so True means Terminale.Nome
        ' now holds the mapped name; for example, "0015" gives "GTK_240".
        Return True
    End Function
    '******************************************************************************
    ' Metodo   : TrovaNumeroPulsantiAttivi
    '******************************************************************************
    Public Function TrovaNumeroPulsantiAttivi(ByVal Valore As Long) As Integer
        Dim i As Integer
        Dim NumTasti As Integer
        Dim TastoSelezionato As Long

        ' TastiMask is emptied first so that the result reflects only this Valore and not entries
        ' left from an earlier call.
        Array.Resize(TastiMask, 0)
        TastoSelezionato = Valore
        NumTasti = 0

        ' Only bits 0 to 30 are tested, so bit 31 and above of the Long are ignored. A negative
        ' Valore such as -1 still yields 31 entries, because all of its low bits are set.
        For i = 0 To 30
            ' A bit is kept when masking Valore with 2^i leaves 2^i unchanged. For Valore = 13
            ' (binary 1101), bits 0, 2 and 3 pass, TastiMask becomes {1, 4, 8} and the function
            ' returns 3.
            If (CLng(2 ^ i) And TastoSelezionato) = 2 ^ i Then
                ' Appending one slot at a time keeps the entries in ascending bit order, and
                ' NumTasti always ends equal to the length of TastiMask.
                Array.Resize(TastiMask, TastiMask.Count + 1)
                TastiMask(TastiMask.Count - 1) = CLng(2 ^ i)
                NumTasti = NumTasti + 1
            End If
        Next

        Return NumTasti

    End Function
    '******************************************************************************
    ' Metodo   : TrovaIdPulsanteKey
    '******************************************************************************
    Public Function TrovaIdPulsanteKey(ByVal Index As Double) As String
        Dim Nome As String = String.Empty

        ' Index must be exactly one listed power of two from 1 to 16384. A combined mask such as
        ' 3, or a higher bit such as 32768, matches no Case and the empty string is returned.
        Select Case Index
            Case 16384 : Nome = "STOP"
            ' For bits 128 through 8192 the label depends on the terminal: when Terminale.Nome is
            ' "GTK_240" the named labels are used, otherwise the short codes. For example, 8192
            ' gives "START" on GTK_240 and "FRD" on any other terminal.
            Case 8192 : If Terminale.Nome = "GTK_240" Then Nome = "START" Else Nome = "FRD"
            Case 4096 : If Terminale.Nome = "GTK_240" Then Nome = "MODE" Else Nome = "FLU"
            Case 2048 : If Terminale.Nome = "GTK_240" Then Nome = "MAN" Else Nome = "."
            Case 1024 : If Terminale.Nome = "GTK_240" Then Nome = "SETUP" Else Nome = "+-"
            Case 512 : If Terminale.Nome = "GTK_240" Then Nome = "SAVE" Else Nome = "K"
            Case 256 : If Terminale.Nome = "GTK_240" Then Nome = "EDIT" Else Nome = "PRG"
            Case 128 : If Terminale.Nome = "GTK_240" Then Nome = "SHIFT" Else Nome = "INF"
            ' These bits, like 16384 above, carry the same label whatever Terminale.Nome holds.
            Case 64 : Nome = "ALR"
            Case 32 : Nome = "R"
            Case 16 : Nome = "L"
            Case 8 : Nome = "D"
            Case 4 : Nome = "U"
            Case 2 : Nome = "C"
            Case 1 : Nome = "E"
        End Select

        Return Nome
    End Function
    '******************************************************************************
    ' Metodo   : TrovaIdPulsanteKeyF
    '******************************************************************************
    Public Function TrovaIdPulsanteKeyF(ByVal Index As Double) As String
        Dim Nome As String = String.Empty

        ' Bit n-1 maps to "F_n", so 1 gives "F_1", 4 gives "F_3" and 134217728 (2^27) gives
        ' "F_28". Bits 28 to 30, which TrovaNumeroPulsantiAttivi can also report, and any value
        ' that is not a listed power of two return the empty string.
        Select Case Index
            Case 1 : Nome = "F_1"
            Case 2 : Nome = "F_2"
            Case 4 : Nome = "F_3"
            Case 8 : Nome = "F_4"
            Case 16 : Nome = "F_5"
            Case 32 : Nome = "F_6"
            Case 64 : Nome = "F_7"
            Case 128 : Nome = "F_8"
            Case 256 : Nome = "F_9"
            Case 512 : Nome = "F_10"
            Case 1024 : Nome = "F_11"
            Case 2048 : Nome = "F_12"
            Case 4096 : Nome = "F_13"
            Case 8192 : Nome = "F_14"
            Case 16384 : Nome = "F_15"
            Case 32768 : Nome = "F_16"
            Case 65536 : Nome = "F_17"
            Case 131072 : Nome = "F_18"
            Case 262144 : Nome = "F_19"
            Case 524288 : Nome = "F_20"
            Case 1048576 : Nome = "F_21"
            Case 2097152 : Nome = "F_22"
            Case 4194304 : Nome = "F_23"
            Case 8388608 : Nome = "F_24"
            Case 16777216 : Nome = "F_25"
            Case 33554432 : Nome = "F_26"
            Case 67108864 : Nome = "F_27"
            Case 134217728 : Nome = "F_28"
        End Select

        Return Nome
    End Function
End Class
