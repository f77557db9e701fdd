' Writes the external variables, configuration variables and CAN nodes as three INI-style sections
' to the already open FileWriter. Each section has a bracketed header, a count key and then one
' block of keys per item, prefixed by a zero-based index. The module-level Id counter is shared by
' all three loops and reset before each one, so a caller's value of Id is overwritten.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography
Imports ComponentFactory.Krypton.Toolkit

Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.StringhePredefinite

Partial Module Funzioni_Programma


    ''' <summary>Salva variabili esterne, di configurazione o nodi</summary>
    Public Sub Salva_VarExt_VarConfig_Nodi()

        '#################
        '# VARIABILI EST #
        '#################
        FileWriter.WriteLine("[Variabili Esterne]")
        ' The count comes before the indexed entries, so an empty list writes only the header and
        ' NUM_VAR_EXT=0. Values are joined with &, so a Nothing field becomes an empty value after
        ' the equals sign.
        FileWriter.WriteLine("NUM_VAR_EXT=" & VariabiliEsterne.Count)
        ' Id restarts at 0 so that keys are zero-based in each section. For example, the third
        ' external variable produces keys such as VarExt_2_Nome.
        Id = 0
        For Each varext As StrutturaVariabileEsterna In VariabiliEsterne
            FileWriter.WriteLine("VarExt_" & Id & "_Nome=" & varext.Nome)
            FileWriter.WriteLine("VarExt_" & Id & "_Com=" & varext.Com)
            FileWriter.WriteLine("VarExt_" & Id & "_NodeAddr=" & varext.NodeAddr)
            FileWriter.WriteLine("VarExt_" & Id & "_NumDataRead=" & varext.NumDataRead)
            FileWriter.WriteLine("VarExt_" & Id & "_OriginAddr=" & varext.OriginAddr)
            FileWriter.WriteLine("VarExt_" & Id & "_DataDest=" & varext.DataDest)
            FileWriter.WriteLine("VarExt_" & Id & "_DimVar=" & varext.DimVar)
            FileWriter.WriteLine("VarExt_" & Id & "_Attributo=" & varext.Attributo)
            FileWriter.WriteLine("VarExt_" & Id & "_RD_WR_Continua=" & varext.RD_WR_Continua)
            FileWriter.WriteLine("VarExt_" & Id & "_PosData=" & varext.PosData)
            FileWriter.WriteLine("VarExt_" & Id & "_NumPDO=" & varext.NumPDO)
            FileWriter.WriteLine("VarExt_" & Id & "_SubIndice=" & varext.SubIndice)
            FileWriter.WriteLine("VarExt_" & Id & "_LongReve=" & varext.Long_Reve)
            Id += 1
        Next
        ' A blank line separates this section from the next one.
        FileWriter.WriteLine(String.Empty)

        '#######################
        '# VARIABILI CONFIGURA #
        '#######################
        FileWriter.WriteLine("[Variabili Configurazione]")
        FileWriter.WriteLine("NUM_VAR_CONFIG=" & VariabiliConfig.Count)
        ' Without this reset, the configuration keys would continue from the external variable
        ' count instead of starting at VarConfig_0.
        Id = 0
        For Each varconfig As StrutturaVariabileConfig In VariabiliConfig
            FileWriter.WriteLine("VarConfig_" & Id & "_Nome=" & varconfig.Nome)
            FileWriter.WriteLine("VarConfig_" & Id & "_Com=" & varconfig.Com)
            FileWriter.WriteLine("VarConfig_" & Id & "_Valore=" & varconfig.Valore)
            FileWriter.WriteLine("VarConfig_" & Id & "_NodeAddr=" & varconfig.NodeAddr)
            FileWriter.WriteLine("VarConfig_" & Id & "_Indice=" & varconfig.Indice)
            FileWriter.WriteLine("VarConfig_" & Id & "_SubIndice=" & varconfig.SubIndice)
            FileWriter.WriteLine("VarConfig_" & Id & "_DimVar=" & varconfig.DimVar)
            Id += 1
        Next
        FileWriter.WriteLine(String.Empty)

        '#########
        '# NODES #
        '#########
        FileWriter.WriteLine("[Nodi]")
        FileWriter.WriteLine("NUM_NODI=" & NodiCAN.Count)
        ' Id is reset again, so nodes are numbered from Nodo_0.
        Id = 0
        For Each nodo As StrutturaNodoCan In NodiCAN
            FileWriter.WriteLine("Nodo_" & Id & "_Nome=" & nodo.Nome)
            FileWriter.WriteLine("Nodo_" & Id & "_Type=" & nodo.Type)
            FileWriter.WriteLine("Nodo_" & Id & "_EnaNodo=" & nodo.EnaNodo)
            FileWriter.WriteLine("Nodo_" & Id & "_AddrNode=" & nodo.AddrNode)
            ' Each node writes four slots, 0 to 3, so Param, IdPDO, NumBytePDO and AddrPDO must
            ' each hold at least four elements. For example, node 1, slot 2 writes Nodo_1_Param_2.
            For j As Byte = 0 To 3
                FileWriter.WriteLine("Nodo_" & Id & "_Param_" & j & "=" & nodo.Param(j))
                FileWriter.WriteLine("Nodo_" & Id & "_IdPDO_" & j & "=" & nodo.IdPDO(j))
                FileWriter.WriteLine("Nodo_" & Id & "_NumBytePDO_" & j & "=" & nodo.NumBytePDO(j))
                FileWriter.WriteLine("Nodo_" & Id & "_AddrPDO_" & j & "=" & nodo.AddrPDO(j))
            Next
            ' Id advances only after all four slots are written. Unlike the other sections, no
            ' blank line follows the node section.
            Id += 1
        Next
    End Sub

End Module
