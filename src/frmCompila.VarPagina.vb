Option Compare Text

Imports System.Math
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmCompila
    Inherits KryptonForm

    ' *****************************************************************
    ' Compilazione e conversione delle variabili
    ' *****************************************************************
    Public Sub s20VarPagina()
        ' Survives all loops: it keeps the length of the string returned by the latest
        ' TrovaDimensioneVariabile or TrovaDimensioneStrVariabile call, and half of it is added to
        ' OffsetAddr to place the first bit-string area.
        Dim DimLen As Integer
        ' Fourteen slots indexed by BIT_VAR members and NUM_PAR_VAR; the array is reused for every
        ' variable, so each flag used below is assigned explicitly on each iteration, 0 as well as
        ' 1, instead of only being set.
        Dim ArrBit(13) As Integer
        Dim j, k As Integer
        Dim i, i1, i2, i4, j1, NumImg As Integer
        Dim DimInt As Integer

        ' Oggetto Grafico
        Dim OffsetAddr As String = String.Empty
        ' Scratch hex string reused for DecDig, FormWide, DimArea, PlcAddr and the bit-string
        ' dimension calls.
        Dim DecAddr As String
        Dim DimBuff As String
        Dim StrBuff As String
        Dim Buff As String
        Dim MaxVal As String
        ' Scratch text for the array size and, for bit types, the bit mask.
        Dim NumElem As String

        ' ----------------------------
        If (TmpVarS20.Count = 0) Then
            ' Returns before VarS20 is rebuilt, so with no temporary variables the previous VarS20
            ' list is left as it was.
            Exit Sub
        End If

        '  Collection di strutture che ha gia' eliminato i plc vars non risolte
        VarS20 = New List(Of StrutturaVarS20)

        VarS20.Clear()

        ' Index of the last variable that received an ORG; -1 means none yet, which makes the
        ' first variable start after the page area. After the loop it points at the last variable
        ' and anchors the first string area.
        Dim IDX_ORG = -1
        For j = 0 To TmpVarS20.Count - 1
            ' One VarS20 entry per TmpVarS20 entry, so both lists share index j; the later passes
            ' rely on this pairing when they read TmpVarS20(i).IdVar for VarS20(i).
            VarS20.Add(New StrutturaVarS20)

            ' Progress text shown during compilation; the cancellation check that follows runs
            ' before any work on the variable.
            LabelInfo = ResourcesLang(128) + " : " + j.ToString
            If FlgAnnulla Then
                ' Aborts the whole compilation; the caller must handle the exception, and VarS20
                ' is left partly filled.
                Throw New ApplicationException(ResourcesLang(316))
            End If

            ' ORG is a 6-digit hex string. Example: previous ORG "000100" with Dimensione 32 gives
            ' 256 + 32 = 288 = "000120". Convert.ToString(…, 16) produces lowercase digits, hence
            ' the ToUpper.
            If IDX_ORG >= 0 Then
                ' Il precedente Org e' OK
                ' Il successivo Org parte di seguito al precedente
                Dim tmpORG As Long = Convert.ToInt32(VarS20(IDX_ORG).ORG, 16) + VarS20(IDX_ORG).Dimensione
                ' Padding never truncates, so an address above FFFFFF would yield more than six
                ' digits.
                VarS20(j).ORG = Convert.ToString(tmpORG, 16).PadLeft(6, "0").ToUpper
            Else
                ' Il precedente non e' OK
                ' Il nuovo Org fa riferimento alla pagina
                Dim tmpORGPag As Long = Convert.ToInt32(PaginaS20(NumPag - 1).ORG, 16) + PaginaS20(NumPag - 1).Dimensione
                ' Same chaining, but from the page record, so the variables sit right after the
                ' page's own area.
                VarS20(j).ORG = Convert.ToString(tmpORGPag, 16).PadLeft(6, "0").ToUpper
                ' Reached only for the first variable, because IDX_ORG becomes j at the end of
                ' every iteration.
                TrovaDimensionePagina(NumPag - 1)
            End If

            ' OffsetAddr follows the most recent ORG; the string pass overwrites it, and the
            ' bit-string pass reads whichever value came last.
            OffsetAddr = VarS20(j).ORG
            IDX_ORG = j

            ' *********************************************
            VarS20(j).Address = Hex(CheckIdVarFromAddress(TmpVarS20(j).IndirizzoVar)).PadLeft(4, "0").ToUpper

            ' Chooses the content of the one-byte DecDig field according to the variable type.
            Select Case TmpVarS20(j).TipoVar
                ' Graphic objects store Ref_0 expressed in grid columns, using integer division by
                ' Griglia_X.
                Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                    ' Puntatore a RAM_VARS
                    DecAddr = Convert.ToString(CInt(TmpVarS20(j).Ref_0) \ Terminale.Griglia_X, 16)
                ' The needle length is derived from the shorter side. Example horizontal,
                ' Griglia_Y 8: H 40 gives 5 cells, odd, so (40 - 8) \ 2 - 2 = 14 = "E"; H 32 gives
                ' 4 cells, even, so 32 \ 2 - 2 = 14. The "/" is a Double division, so a height
                ' that is not a whole number of cells (36 / 8 = 4.5, Mod 2 = 0.5) takes the odd
                ' branch.
                Case "TACHI"
                    If (TmpVarS20(j).W > TmpVarS20(j).H) Then
                        ' TACHI orrizzontale 
                        If (TmpVarS20(j).H / Terminale.Griglia_Y) Mod 2 > 0 Then
                            ' nr. grigle dispari
                            j1 = (TmpVarS20(j).H - Terminale.Griglia_Y) \ 2 - 2
                        Else
                            ' nr. grigle pari 
                            j1 = (TmpVarS20(j).H \ 2) - 2
                        End If
                    Else
                        ' TACHI verticale
                        If (TmpVarS20(j).W / Terminale.Griglia_X) Mod 2 > 0 Then
                            ' Vertical case: same rule applied to the width and Griglia_X.
                            j1 = (TmpVarS20(j).W - Terminale.Griglia_X) \ 2 - 2
                        Else
                            j1 = (TmpVarS20(j).W \ 2) - 2
                        End If
                    End If
                    ' Keeps the value at least 1, so tiny widgets never encode 0 or a negative
                    ' length.
                    If (j1 < 1) Then
                        j1 = 1
                        ' errore grave
                    End If
                    DecAddr = Hex(j1)
                ' Quadrant radius is the shorter side minus 2. Example W 20, H 30: W is not
                ' greater, so 20 - 2 = 18 = "12".
                Case "QUADRANT"
                    If TmpVarS20(j).W > TmpVarS20(j).H Then
                        j1 = TmpVarS20(j).H - 2
                    Else
                        j1 = TmpVarS20(j).W - 2
                    End If
                    If (j1 < 1) Then
                        j1 = 1
                        ' errore grave
                    End If
                    DecAddr = Hex(j1)
                ' With OP_10 the byte packs Num_Ref in the high nibble and UpdateTime in the low
                ' nibble. Example Num_Ref 3, UpdateTime 5 gives 3*16 + 5 = 53 = "35"; without the
                ' option the field is 0.
                Case "GRAPH", "GRAPH_GAUSS"
                    If Terminale.Opzioni(ALR_OP.OP_10) Then
                        DecAddr = Convert.ToString(CInt(TmpVarS20(j).Num_Ref) * 16 + CInt(TmpVarS20(j).UpdateTime), 16)
                    Else
                        DecAddr = "0"
                    End If

                ' Decimal digits take the bits from 32 upward, update time the lower five. Example
                ' 2 and 4 give 68 = "44".
                Case "GRAPH_XY"
                    DecAddr = Convert.ToString(CInt(TmpVarS20(j).CifreDecimali) * 32 + CInt(TmpVarS20(j).UpdateTime), 16)

                ' Histograms use DecDig only as a direction flag: "0" when NormInv is set, "1"
                ' otherwise.
                Case "H_ISTO", "V_ISTO"
                    If TmpVarS20(j).NormInv Then
                        DecAddr = "0"
                    Else
                        DecAddr = "1"
                    End If
                Case Else
                    ' Decimal digits times 32 plus integer digits. Example 2 decimals and 5
                    ' integers give 69 = "45".
                    DecAddr = Convert.ToString(CInt(TmpVarS20(j).CifreDecimali) * 32 + CInt(TmpVarS20(j).CifreIntere), 16)
            End Select

            ' An oversized value keeps its two leading (most significant) digits, e.g. "1A3"
            ' becomes "1A".
            If DecAddr.Length > 2 Then
                DecAddr = DecAddr.Substring(0, 2)
            End If

            ' Single digits are left-padded, e.g. "5" becomes "05".
            VarS20(j).DecDig = DecAddr.ToUpper.PadLeft(2, "0")

            ' ------------------------------------------------------
            ' Form e Wide
            Buff = LeggiDatoSettings("VAL_" + TmpVarS20(j).TipoVar)
            ' Both settings lookups may return empty, which is replaced by "0" below.
            DimBuff = LeggiDatoSettings(TmpVarS20(j).Dimensione)

            If Buff = String.Empty Then
                Buff = "0"
            End If
            If DimBuff = String.Empty Then
                DimBuff = "0"
            End If
            ' Type and size settings are combined with a bitwise Or, e.g. 16 Or 2 = 18 = "12". The
            ' later passes classify variables by masking this byte with &HF8.
            DecAddr = Hex(CInt(Buff) Or CInt(DimBuff))
            VarS20(j).FormWide = DecAddr.PadLeft(2, "0")

            ' Tachometers and quadrants take their area size from DivAsseX instead of the size
            ' settings.
            If TmpVarS20(j).TipoVar = "TACHI" Or TmpVarS20(j).TipoVar = "QUADRANT" Then
                ' Dimensione area variabile
                DimBuff = TmpVarS20(j).DivAsseX
                ' Questo succede quando viene compilato un disegno STATIC digitandolo in RUN-TIME 
                If (DimBuff = String.Empty OrElse DimBuff.Substring(0, 1) = "D") Then DimBuff = "0"
                ' Hex converts the numeric text, e.g. "12" gives "C"; empty or "D…" values were
                ' mapped to "0" just above, and the OrElse keeps Substring away from an empty
                ' string.
                DecAddr = Hex(DimBuff)
                VarS20(j).DimArea = DecAddr.PadLeft(2, "0")
            Else
                ' Dimensione area variabile
                If Terminale.Display = "TEXT" Then
                    ' On TEXT displays the base size comes from setting D11, parsed as hex and
                    ' turned into decimal text so CInt below reads the same number.
                    DimInt = Convert.ToInt32(LeggiDatoSettings("D11"), 16)
                    Buff = DimInt.ToString
                Else
                    ' On graphic displays the base size comes from the settings entry named by the
                    ' object's Grandezza, so PaginaGraph(IdPag).Oggetto(IdObj) must exist for
                    ' every variable.
                    DimInt = Convert.ToInt32(LeggiDatoSettings(PaginaGraph(TmpVarS20(j).IdPag).Oggetto(TmpVarS20(j).IdObj).Grandezza), 16)
                    Buff = DimInt.ToString
                End If
                DimBuff = LeggiDatoSettings(TmpVarS20(j).AreaVar)
                If DimBuff = String.Empty Then
                    DimBuff = "0"
                End If

                ' Base size Or area-type setting. Example: D11 "20" is 32, AreaVar setting 1,
                ' giving 33 = "21".
                DecAddr = Hex(CInt(Buff) Or CInt(DimBuff))
                VarS20(j).DimArea = DecAddr.PadLeft(2, "0")
            End If

            'INDIRIZZO PLC
            DecAddr = Hex(TmpVarS20(j).IndPLC)
            ' Two digits at least; addresses above 255 are not truncated and give a longer field.
            VarS20(j).PlcAddr = DecAddr.PadLeft(2, "0")

            ' Porta comunicazione invio frame GRAFICI (Modo di lavoro PLC - 4 MB collegati ad unita' centrale)
            '------------------------------------------------------------------------------------------------
            If (Terminale.Display = "GRAPHIC") And (Terminale.Plc Or Terminale.Opzioni(ALR_OP.OP_10)) Then
                ' 05-10-2007
                ' Oggetti grafici/Storici determinano sia l'invio di parametri dal calcolatore sia le richieste di 
                ' aggiornamento dal PLC direttamente al terminale connesso alla rete.
                ' Le variabili tipo GRAFICO/STORICO comunque continuano a non usufruire della struttura delle variabili dinamiche

                Select Case TmpVarS20(j).TipoVar
                    ' Graphs on a graphic terminal in PLC or OP_10 mode override DimArea with
                    ' their axis divisions. A "D…" value in DivAsseX is rewritten to "0" in
                    ' TmpVarS20 itself.
                    Case "GRAPH", "GRAPH_GAUSS", "GRAPH_XY"
                        ' Livelli su 4 MB o su modalita' di PLC sono equivalenti nella rappresentazione dell'Area Variabile

                        ' Dimensione area variabile
                        If TmpVarS20(j).DivAsseX.Substring(0, 1) = "D" Then TmpVarS20(j).DivAsseX = "0"
                        ' DivAsseX as at least two hex digits.
                        Buff = Hex(TmpVarS20(j).DivAsseX).PadLeft(2, "0") ' 2 cifre
                        If Terminale.Plc Or TmpVarS20(j).TipoVar = "GRAPH_XY" Then
                            DimBuff = Hex(TmpVarS20(j).DivAsseY).PadLeft(2, "0")
                            ' Packs one nibble per axis from the last hex digit of each. Example X
                            ' 3 and Y 10 give "03" and "0A", so DimArea becomes "3A".
                            VarS20(j).DimArea = Buff.Last & DimBuff.Last
                        Else
                            ' In OP_10 mode without PLC, non-XY graphs keep only the X divisions.
                            VarS20(j).DimArea = Buff
                        End If
                End Select

            End If

            ' The communication-port setting selects two flag bits: "01" sets Nopc1, "02" sets
            ' Nopc2, "03" sets both, and any other value leaves both at 0.
            Buff = LeggiDatoSettings(TmpVarS20(j).ComPort)

            ' Reset first because ArrBit still holds the previous variable's flags.
            ArrBit(BIT_VAR.VB_Nopc1) = 0
            ArrBit(BIT_VAR.VB_Nopc2) = 0

            If Buff = "01" Then ArrBit(BIT_VAR.VB_Nopc1) = 1
            If Buff = "02" Then ArrBit(BIT_VAR.VB_Nopc2) = 1
            If Buff = "03" Then
                ArrBit(BIT_VAR.VB_Nopc1) = 1
                ArrBit(BIT_VAR.VB_Nopc2) = 1
            End If

            With TmpVarS20(j)
                ' Each boolean property of the temporary variable becomes one attribute bit.
                ArrBit(BIT_VAR.VB_Enabled) = If(.ENA, 1, 0)
                ArrBit(BIT_VAR.VB_Intovariabile) = If(.IMM, 1, 0)
                ArrBit(BIT_VAR.VB_RemoteDevice) = If(.REMOTE, 1, 0)
                ArrBit(BIT_VAR.VB_RequestFrame) = If(.RFS, 1, 0)
                If Terminale.Display = "TEXT" Then
                    ArrBit(BIT_VAR.VB_InvertiBox) = 0
                Else
                    ' Only graphic displays have an object whose BOX flag can request inversion.
                    ArrBit(BIT_VAR.VB_InvertiBox) = If(PaginaGraph(.IdPag).Oggetto(.IdObj).BOX, 1, 0)
                End If
                ArrBit(BIT_VAR.VB_AutoIndice) = If(.INDEX, 1, 0)
                ArrBit(BIT_VAR.VB_Restituitaconli) = If(.INIBIT, 1, 0)
                ArrBit(BIT_VAR.VB_Enegineeringunit) = If(.ENG, 1, 0)

                ' Only BYTE_WIDE variables take the sign flag from NormInv; every other size
                ' forces it to 1.
                If .Dimensione = "BYTE_WIDE" Then
                    ArrBit(BIT_VAR.VB_Segnoovalorassoluto) = If(.NormInv, 1, 0)
                Else
                    ArrBit(BIT_VAR.VB_Segnoovalorassoluto) = 1
                End If
                ArrBit(BIT_VAR.VB_Cifredecimali) = If(.RIC, 1, 0)
                ArrBit(BIT_VAR.VB_ValoreMinimoVaried) = If(.SCALE, 1, 0)

                ' The NUM_PAR_VAR slot is the highest bit packed by the loop below and carries
                ' OMR_HEX.
                ArrBit(NUM_PAR_VAR) = If(.OMR_HEX, 1, 0)
            End With

            ' Calcola valore e aggiorna variabili di trasferimento dati
            Dim ValBit As Integer = 0

            '------------------------------------------------------------
            'PARAMETRO VARIABILE
            For k = 0 To NUM_PAR_VAR
                ' Bit k of the attribute word is set when slot k is non-zero. Example: slots 0 and
                ' 3 set give 1 Or 8 = 9, stored as "0009". The loop runs to NUM_PAR_VAR inclusive,
                ' so that value must stay within ArrBit's 0..13 range.
                If (ArrBit(k) > 0) Then
                    ValBit = ValBit Or CInt((Pow(2, k)))
                End If
            Next

            VarS20(j).Attribute = Hex(ValBit).PadLeft(4, "0")

            '-----------
            Select Case TmpVarS20(j).TipoVar
                ' ASCII variables carry no numeric limits; both are forced to "0".
                Case "ASCII"
                    TmpVarS20(j).Minimo = "0"
                    TmpVarS20(j).Massimo = "0"
                Case Else
            End Select
            ' Limiti variabile
            ' ---------------------------------------------------
            If TmpVarS20(j).Minimo = String.Empty Then
                ' An empty minimum is written back as "0" so the Hex conversion below gets a
                ' number.
                TmpVarS20(j).Minimo = "0"
            End If

            ' CONVERTE IL DATO IN HEX A 4 WORDS
            VarS20(j).MinVar = Hex(TmpVarS20(j).Minimo).PadLeft(8, "0")

            ' Same default for an empty maximum.
            If TmpVarS20(j).Massimo = String.Empty Then
                TmpVarS20(j).Massimo = "0"
            End If

            ' String.Contains is an ordinal, case-sensitive search, so Option Compare Text does
            ' not apply to the "ARM" test.
            If (TmpVarS20(j).TipoVar = "BIT_STR" AndAlso Terminale.Microprocessore.Contains("ARM")) Then
                TmpVarS20(j).Massimo = "1"
            End If

            ' Bit types get an all-zero maximum field.
            If (TmpVarS20(j).TipoVar = "BIT_STR" Or TmpVarS20(j).TipoVar = "BIT_OBJ") Then
                ' Sono gia in HEX-STRING
                VarS20(j).MaxVar = "00000000"
            Else
                ' Caps the maximum at the largest unsigned 32-bit value, so it fits the 8-digit
                ' field; e.g. "5000000000" becomes "4294967295".
                If CLng(TmpVarS20(j).Massimo) > 4294967295.0 Then
                    TmpVarS20(j).Massimo = "4294967295"
                End If

                Select Case TmpVarS20(j).TipoVar
                    Case "STR", "OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                        ' For text and object variables a zero maximum becomes 1. STR then stores
                        ' one less, so a 10-character string gives 9, and a 0 becomes 1 and then 0
                        ' again.
                        If CLng(TmpVarS20(j).Massimo) = 0 Then
                            TmpVarS20(j).Massimo = "1"
                        End If
                        If TmpVarS20(j).TipoVar = "STR" AndAlso CLng(TmpVarS20(j).Massimo) > 0 Then
                            TmpVarS20(j).Massimo = (CLng(TmpVarS20(j).Massimo) - 1).ToString
                        End If
                    Case Else
                End Select

                ' CONVERTE IL DATO IN HEX A 4 WORDS
                Buff = ConvertiHexLungo(CLng(TmpVarS20(j).Massimo))
                ' Left-padded to eight hex digits, without truncation.
                VarS20(j).MaxVar = Buff.PadLeft(8, "0")
            End If

            'valori scala dati/grandezza fisica
            If (TmpVarS20(j).ENG) Then
                'se il settaggio è grandezza fisica
                ' ValEngX,Y,Z sono in HEX-STRING
                VarS20(j).s_Min = Hex(TmpVarS20(j).ValEngX).PadLeft(8, "0")
                ' Hex rounds a non-integral value to the nearest whole number before converting
                ' it.
                VarS20(j).s_Max = Hex(TmpVarS20(j).ValEngY).PadLeft(8, "0")
                VarS20(j).t_Min = Hex(TmpVarS20(j).ValEngZ).PadLeft(8, "0")
            Else
                'se il settaggio è valori di scala
                ' ScaleBit,Val... ValRef sono doubles (Angoli,...) NON sono in HEX-STRING
                VarS20(j).s_Min = Hex(TmpVarS20(j).ScaleValRef).PadLeft(8, "0")
                ' Scale values are numbers that Hex rounds to whole numbers, so fractional angles
                ' or ratios lose their fraction here.
                VarS20(j).s_Max = Hex(TmpVarS20(j).ScaleValZero).PadLeft(8, "0")
                ' Third scale field, padded like the others to eight digits.
                VarS20(j).t_Min = Hex(TmpVarS20(j).ScaleBitRef).PadLeft(8, "0")
            End If

            'istogramma / grafici / variabili
            Select Case TmpVarS20(j).TipoVar
                ' For gauges, histograms and graphs t_Max is the bit-zero scale value when SCALE
                ' is set, otherwise the object height. Histograms and graphs overwrite it again
                ' with Ref_0 further down.
                Case "H_ISTO", "V_ISTO", "SLIDE", "GRAPH", "GRAPH_XY", "GRAPH_GAUSS", "TACHI", "QUADRANT"
                    ' 5 - 2013 : Con la definizione automatica da DET si possono avere disegni e
                    ' puntatori di quadranti/tachimetri diversi/e
                    If (TmpVarS20(j).SCALE) Then
                        ' Valori di scala
                        VarS20(j).t_Max = Hex(TmpVarS20(j).ScaleBitZero).PadLeft(8, "0")
                    Else
                        ' Height converted as a plain number.
                        VarS20(j).t_Max = Hex(TmpVarS20(j).H).PadLeft(8, "0")
                    End If

                Case Else
                    ' Recipe-linked variables store the instrument index instead of a scale value.
                    If (TmpVarS20(j).RIC) Then
                        ' 8.  Ricetta / Collegamento a strumento
                        ' ---------------------------------------
                        VarS20(j).t_Max = Hex(TmpVarS20(j).IndStrumento).PadLeft(8, "0")
                    Else
                        ' Other variables use the bit-zero scale value regardless of SCALE.
                        VarS20(j).t_Max = Hex(TmpVarS20(j).ScaleBitZero).PadLeft(8, "0")
                    End If

            End Select

            ' se e' ptr variabile ad indice in pag+1 lo mette 
            VarS20(j).Pointer = "00000000"

            ' Indirizzo indice array
            If TmpVarS20(j).IndIndice = String.Empty Then
                ' Empty index address becomes "0"; bit types and histograms/graphs replace
                ' Ind_Address later anyway.
                TmpVarS20(j).IndIndice = "0"
            End If

            ' Four-digit field, left-padded.
            VarS20(j).Ind_Address = Hex(TmpVarS20(j).IndIndice).PadLeft(4, "0")

            ' Dimensione array ( colonna per istogrammi e retta per grafici )
            If TmpVarS20(j).Num_Ref = String.Empty OrElse CInt(TmpVarS20(j).Num_Ref) < 0 Then       ' SECONDO RF-PL
                ' Empty or negative counts are normalised to "0" in TmpVarS20 so the CInt and Hex
                ' calls below get a valid number.
                TmpVarS20(j).Num_Ref = "0"
            End If

            ' Same normalisation for the element count.
            If TmpVarS20(j).NumElementi = String.Empty OrElse CInt(TmpVarS20(j).NumElementi) < 0 Then
                TmpVarS20(j).NumElementi = "0"
            End If

            ' numero di elementi dell'array della variabile dinamica
            Select Case TmpVarS20(j).TipoVar
                ' Histograms and slides use the column count.
                Case "H_ISTO", "V_ISTO", "SLIDE"
                    NumElem = Hex(TmpVarS20(j).Num_Ref)
                Case "GRAPH", "GRAPH_XY", "GRAPH_GAUSS"
                    ' Two decimal texts are joined, not converted: Num_Curve "2" and Num_Ref "5"
                    ' give "25".
                    If (TmpVarS20(j).TipoVar = "GRAPH_XY") Then
                        NumElem = TmpVarS20(j).Num_Curve & TmpVarS20(j).Num_Ref
                    ElseIf (Terminale.Opzioni(ALR_OP.OP_10)) Then
                        ' In OP_10 mode graphs use the Y-axis divisions.
                        NumElem = Hex(TmpVarS20(j).DivAsseY)
                    Else
                        If (Terminale.Plc) Then
                            ' In PLC mode the count is Num_Ref plus 10, written in decimal, e.g. 6
                            ' gives "16".
                            DimInt = CInt(TmpVarS20(j).Num_Ref) + 10
                            NumElem = DimInt.ToString
                        Else
                            ' Otherwise graphs use Num_Ref in hex.
                            NumElem = Hex(TmpVarS20(j).Num_Ref)
                        End If
                    End If
                Case "TACHI", "QUADRANT"
                    ' Gauges use the Y-axis divisions.
                    NumElem = Hex(TmpVarS20(j).DivAsseY)
                ' Graphic objects store Ref_1 expressed in grid rows, using integer division by
                ' Griglia_Y.
                Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                    ' riferimento a tabella variabili generiche gia' determinare nel professional
                    NumElem = Hex(CInt(TmpVarS20(j).Ref_1) \ Terminale.Griglia_Y)
                Case Else
                    ' Generic variables use their element count in hex.
                    NumElem = Hex(TmpVarS20(j).NumElementi)
            End Select

            ' Guards against an empty result before padding, which would otherwise give "00" from
            ' an empty source.
            If (NumElem = String.Empty) Then
                NumElem = "0"
            End If

            ' POSSONO ESSERE 1,2,6,8,16,22,24,40 ELEMENTI
            VarS20(j).Array_Dim = NumElem.PadLeft(2, "0")

            ' For bit types the bit number becomes a one-bit mask. Example Bit_Index "3" gives 2^3
            ' = 8, so BitIndex is 8 and Ind_Address "0008"; an empty index gives mask 1.
            If TmpVarS20(j).TipoVar = "BIT_STR" Or TmpVarS20(j).TipoVar = "BIT_OBJ" Then
                ' INDICE DEL BIT
                ' Sono gia in HEX-STRING
                NumElem = TmpVarS20(j).Bit_Index
                If NumElem = String.Empty Then
                    NumElem = "0"
                End If
                ' Pow returns a Double, which Hex converts after rounding.
                NumElem = Hex(Pow(2, CInt(NumElem)))
                VarS20(j).BitIndex = CInt(NumElem)
                VarS20(j).Ind_Address = NumElem.PadLeft(4, "0")
                ' Indirizzo bit in address
            End If

            'INIZIALIZZA PUNTATORI AD IMMAGINI
            ReDim Preserve VarS20(j).ptrVarObj(0)

            ' puntatori a immagini variabili grafiche
            Select Case TmpVarS20(j).TipoVar
                ' Non-animated graphic variables point to an image list placed immediately after
                ' the variable's own area.
                Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                    ' ----------------------------------------------------------
                    ' Correzione 7/2007 - Le variabili GRAFICHE che non sono 
                    ' animate indicano il puntatore a immagine ( vedere anche
                    ' modifiche su C1.C )
                    ' ----------------------------------------------------------

                    TrovaDimensioneVariabile(j, 1)
                    ' 3. Indirizzo di partenza dell'area di memoria
                    ' -----------------------------------------------
                    DimBuff = Hex(Convert.ToInt32(VarS20(j).ORG, 16) + VarS20(j).Dimensione)
                    ' Pointer = ORG + Dimensione, using the Dimensione just produced by
                    ' TrovaDimensioneVariabile(j, 1).
                    VarS20(j).Pointer = DimBuff.PadLeft(8, "0")
                    ' Nro di immagini 
                    If TmpVarS20(j).TipoVar = "BIT_OBJ" Then
                        ' Deve avere come minimo 2 immagini

                        ReDim Preserve VarS20(j).ptrVarObj(1)

                        ' BIT_OBJ always gets two pointers: the first entry of the false-image
                        ' list, then the first entry of the true-image list, so both lists need at
                        ' least one entry.
                        VarS20(j).ptrVarObj(0) = ElencoVariabili(TmpVarS20(j).IdVar).ElencoImmaginiF(0).PadLeft(8, "0")
                        VarS20(j).ptrVarObj(1) = ElencoVariabili(TmpVarS20(j).IdVar).ElencoImmaginiV(0).PadLeft(8, "0")

                    Else
                        ' One pointer per true-image entry; with zero images ReDim to -1 leaves an
                        ' empty array.
                        NumImg = ElencoVariabili(TmpVarS20(j).IdVar).ElencoImmaginiV.Count()
                        ReDim Preserve VarS20(j).ptrVarObj(NumImg - 1)
                        For k = 0 To NumImg - 1
                            VarS20(j).ptrVarObj(k) = ElencoVariabili(TmpVarS20(j).IdVar).ElencoImmaginiV(k).PadLeft(8, "0")
                        Next
                    End If

                ' Histograms, graphs and slides take their size in grid cells from the first
                ' matching object on each page, and their buffer pointers from Ref_0/Ref_1.
                Case "GRAPH", "V_ISTO", "H_ISTO", "GRAPH_GAUSS", "GRAPH_XY", "SLIDE"

                    ' ------------------------------------------------
                    ' Assegna l'indirizzo delle areee buffer di invio 
                    ' dati dinamici da parte di C1.C
                    ' ------------------------------------------------

                    ' 1. Determina l'indice iniziale
                    ' -------------------------------
                    ' Recupera: Addr --> Idxaddr
                    For i1 = 0 To PaginaS20.Count - 1

                        ' Exit For leaves only this inner loop, so when several pages hold a
                        ' matching object the last such page decides Ind_Address.
                        For i2 = 0 To PaginaS20(i1).Oggetto.Count - 1
                            If ((PaginaS20(i1).Oggetto(i2).Tipo = Oggetti.graph) Or (PaginaS20(i1).Oggetto(i2).Tipo = Oggetti.histoH) Or _
                                (PaginaS20(i1).Oggetto(i2).Tipo = Oggetti.histoV) Or (PaginaS20(i1).Oggetto(i2).Tipo = Oggetti.slide)) _
                                And (PaginaS20(i1).Oggetto(i2).IdVar = TmpVarS20(j).IdVar) Then

                                ' Width and height in cells, two hex digits each. Example width
                                ' 160 and height 64 on an 8x8 grid give "14" and "08", so
                                ' Ind_Address is "1408".
                                Buff = Hex(PaginaS20(i1).Oggetto(i2).Width / Terminale.Griglia_X).PadLeft(2, "0")
                                DimBuff = Hex(PaginaS20(i1).Oggetto(i2).Height / Terminale.Griglia_Y).PadLeft(2, "0")
                                VarS20(j).Ind_Address = Buff & DimBuff
                                Exit For
                            End If

                        Next
                    Next

                    ' Empty Ref_0 becomes "0" before it replaces the t_Max set earlier.
                    If TmpVarS20(j).Ref_0 = String.Empty Then
                        TmpVarS20(j).Ref_0 = "0"
                    End If

                    VarS20(j).t_Max = Hex(TmpVarS20(j).Ref_0).PadLeft(8, "0")

                    ' 2. Determina il puntatore
                    ' --------------------------
                    If TmpVarS20(j).Ref_1 = String.Empty Then
                        ' Empty Ref_1 becomes "0" before it becomes the buffer pointer.
                        TmpVarS20(j).Ref_1 = "0"
                    End If
                    VarS20(j).Pointer = Hex(TmpVarS20(j).Ref_1).PadLeft(8, "0")
                Case Else
            End Select

            ' Runs once all fields of VarS20(j) are set. The next iteration computes its ORG from
            ' VarS20(j).Dimensione, and DimLen keeps the length of the returned string for the
            ' later bit-string placement.
            DimLen = TrovaDimensioneVariabile(j, 0).Length
        Next

        ' ------------------------------------------------------
        ' OK, CALCOLO LA DIMENSIONE DELL'AREA ATTUALE DELLA VARIABILE
        '-------------------------------------------------------
        'per ora tutte le variabili sono preposte per un marker a 32 bit
        'le uniche variabili ad 8 bit sono solo le byte_wide
        'per cui per determinare il tipo di variabile
        'ad 8 o 32 bit basta analizzare tra i 10 e gli 8 bit
        nVars = VarS20.Count
        ' nFinali walks ArrayStrS20 and bitTemp walks ArrayBitStrS20; each advances once per
        ' variable of its kind, so the arrays must hold one entry per such variable in VarS20
        ' order.
        Dim nFinali, bitTemp As Integer
        nFinali = 0
        bitTemp = 0
        ' Second pass: builds the hex text of every string-like variable for all languages.
        For i = 0 To nVars - 1

            LabelInfo = ResourcesLang(128) + " : " + i.ToString
            If FlgAnnulla Then
                Throw New ApplicationException(ResourcesLang(316))
            End If

            ' NUL characters are turned into "0" so Convert.ToInt32 can parse the field as hex.
            VarS20(i).FormWide = Replace(VarS20(i).FormWide, Chr(0), "0")
            ' Only the bits masked by &HF8 (the type code) are compared; the low three bits are
            ' ignored.
            Select Case (Convert.ToInt32(VarS20(i).FormWide, 16) And &HF8)

                ' Byte-wide and string variables share the same text layout: per language, a run
                ' of fixed-width entries.
                Case VariabileTipo.VARS_BYTE_WIDE, VariabileTipo.VARS_STR
                    Dim idxStr As Integer  ' indica se e' una string var 

                    idxStr = ArrayStrS20(nFinali).IdVar
                    ArrayStrS20(nFinali).Testo = String.Empty
                    ' Languages are numbered from 1, while LingueStr is indexed from 0, hence i1 -
                    ' 1 below.
                    For i1 = 1 To Lingue.Count
                        If (idxStr >= 0) Then
                            Dim numeroLettere As Integer
                            numeroLettere = If((Convert.ToInt32(VarS20(i).FormWide, 16) And &HF8) = VARS_STR,
                                       (CInt(ElencoVariabili(TmpVarS20(i).IdVar).Massimo) - 1), 0)
                            ' STR variables emit Massimo entries from the ElencoVariabili record
                            ' (0..Massimo-1, e.g. 3 gives entries 0, 1, 2); byte-wide variables
                            ' emit a single entry.
                            For i2 = 0 To numeroLettere
                                ' **********************************
                                ' Carattere da copiare
                                ' Form-Wide .... Immagini associate
                                ' 4 bit=1 mode=1 Wide (numero img) = 2

                                ' ATTENZIONE al comportamento con le byte_wide !
                                ' Bisogna verificare che se la string ha X digit che le lingue hanno le stesse
                                ' lunghezze (se sono piu corte comportamento ?)
                                ' ***********************************

                                If (ElencoVariabili(TmpVarS20(i).IdVar).LingueStr Is Nothing OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr.Count < (i1) OrElse (i2 >= ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV.Count) OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(i2) Is Nothing OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV.Length = 0) Then      ' Schermo vuoto x str in una lingua 
                                    ' A missing language, list or entry becomes CifreIntere
                                    ' spaces, so each entry is exactly CifreIntere characters
                                    ' long.
                                    StrBuff = StrDup(CInt(TmpVarS20(i).CifreIntere), " "c)
                                ElseIf (ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(i2).Length < CInt(TmpVarS20(i).CifreIntere)) Then
                                    ' Shorter text is right-padded, e.g. "ON" with 4 digits
                                    ' becomes "ON  ".
                                    StrBuff = ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(i2).PadRight(CInt(TmpVarS20(i).CifreIntere), " "c)
                                Else
                                    ' Longer text is cut, e.g. "START" with 4 digits becomes
                                    ' "STAR".
                                    StrBuff = ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(i2).Substring(0, CInt(TmpVarS20(i).CifreIntere))
                                End If

                                MaxVal = String.Empty

                                ' Each character becomes two uppercase hex digits, so "ON  "
                                ' yields "4F4E2020".
                                For i4 = 1 To StrBuff.Length

                                    ' On PLC text terminals without OP_14 the character is first
                                    ' remapped by CorrezioneCaratteri for the limited font.
                                    If Terminale.Plc And (Terminale.Display = "TEXT") And (Not Terminale.Opzioni(ALR_OP.OP_14)) Then
                                        ' conversione per font limitato byte <-> carattere
                                        TmpByte = Asc(CorrezioneCaratteri(StrBuff.Substring(i4 - 1, 1)))
                                    Else
                                        TmpByte = Asc(StrBuff.Substring(i4 - 1, 1))
                                    End If

                                    MaxVal = Convert.ToString(TmpByte, 16)
                                    MaxVal = MaxVal.ToUpper.PadLeft(2, "0")
                                    ' Code 83 is sent as A0 for the limited font.
                                    If MaxVal = "83" Then MaxVal = "A0" ' per font limitato 
                                    With ArrayStrS20(nFinali)
                                        .Testo += MaxVal
                                    End With

                                Next

                                If (((Convert.ToInt32(VarS20(i).FormWide, 16) And &HF8) = VARS_TACHI)) Then
                                    ArrayStrS20(nFinali).Testo += "00"
                                End If

                            Next
                        End If
                    Next

                    ' Advances even when idxStr is negative and nothing was appended, keeping the
                    ' index aligned with the next string variable.
                    nFinali += 1

                ' Bit-string variables emit, per language, the off text and then the on text for
                ' their single bit.
                Case VARS_BIT_STR

                    Dim idxStr As Integer
                    idxStr = ArrayBitStrS20(bitTemp).IdVar
                    ArrayBitStrS20(bitTemp).Testo = String.Empty

                    ' IdBit holds a mask; the loop below turns it into a bit position.
                    Dim addrBit As Integer = ArrayBitStrS20(bitTemp).IdBit

                    Dim k2 As Integer
                    ' Scans from bit 0 upward, so the position of the lowest set bit wins, e.g.
                    ' mask 8 gives 3. If no bit 0..15 is set, addrBit keeps the original mask
                    ' value.
                    For k2 = 0 To 15
                        If (CInt(Pow(2, k2)) And addrBit) > 0 Then
                            addrBit = k2
                            'il primo bit è il più significativo
                            Exit For
                        End If
                    Next

                    For i1 = 1 To Lingue.Count
                        ' Pass 0 reads the off texts (ElencoStringheF), pass 1 the on texts
                        ' (ElencoStringheV), both at position addrBit.
                        For i2 = 0 To 1
                            If (i2 = 0) Then
                                If (ElencoVariabili(TmpVarS20(i).IdVar).LingueStr Is Nothing OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr.Count < (i1) OrElse (addrBit >= ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheF.Count) OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheF(addrBit) Is Nothing OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheF.Length = 0) Then             ' schermo vuoto x bit_str in una lingua 
                                    ' Same fallback as for strings: a missing text becomes
                                    ' CifreIntere spaces.
                                    StrBuff = StrDup(CInt(TmpVarS20(i).CifreIntere), " "c)
                                ElseIf (ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheF(addrBit).Length < CInt(TmpVarS20(i).CifreIntere)) Then
                                    ' Short off text is right-padded to CifreIntere characters.
                                    StrBuff = ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheF(addrBit).PadRight(CInt(TmpVarS20(i).CifreIntere), " "c)

                                Else
                                    ' Long off text is cut to CifreIntere characters.
                                    StrBuff = ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheF(addrBit).Substring(0, CInt(TmpVarS20(i).CifreIntere))
                                End If
                            Else ' S'accende
                                If (ElencoVariabili(TmpVarS20(i).IdVar).LingueStr Is Nothing OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr.Count < (i1) OrElse (addrBit >= ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV.Count) OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(addrBit) Is Nothing OrElse ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV.Length = 0) Then
                                    ' Missing on text also becomes blanks of the fixed width.
                                    StrBuff = StrDup(CInt(TmpVarS20(i).CifreIntere), " "c)
                                ElseIf (ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(addrBit).Length < CInt(TmpVarS20(i).CifreIntere)) Then
                                    ' Short on text is right-padded.
                                    StrBuff = ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(addrBit).PadRight(CInt(TmpVarS20(i).CifreIntere), " "c)
                                Else
                                    ' Long on text is cut.
                                    StrBuff = ElencoVariabili(TmpVarS20(i).IdVar).LingueStr(i1 - 1).ElencoStringheV(addrBit).Substring(0, CInt(TmpVarS20(i).CifreIntere))
                                End If
                            End If

                            ' Conversione caratteri ( per font limitato funziona solo in debug e non 
                            ' con caratteri limitati a single char )

                            ' maxval e' stringa
                            MaxVal = String.Empty
                            ' Same character-to-hex conversion and font remapping as for string
                            ' variables.
                            For i4 = 1 To StrBuff.Length
                                If Terminale.Plc And (Terminale.Display = "TEXT") And (Not Terminale.Opzioni(ALR_OP.OP_14)) Then
                                    ' conversione per font limitato byte <-> carattere
                                    TmpByte = Asc(CorrezioneCaratteri(StrBuff.Substring(i4 - 1, 1)))
                                Else
                                    TmpByte = Asc(StrBuff.Substring(i4 - 1, 1))
                                End If
                                MaxVal = Convert.ToString(TmpByte, 16)
                                MaxVal = MaxVal.ToUpper.PadLeft(2, "0")
                                ' Same substitution of code 83 by A0.
                                If MaxVal = "83" Then MaxVal = "A0" ' per font limitato 
                                With ArrayBitStrS20(bitTemp)
                                    .Testo += MaxVal
                                End With
                            Next
                        Next
                    Next

                    ' One ArrayBitStrS20 entry is consumed per bit-string variable, whether or not
                    ' any text was found.
                    bitTemp += 1
            End Select

        Next

        '*****************************************
        ' CALCOLO DEL PTR AREA STRINGHE VARIABILI
        '*****************************************

        Dim nPrecLines As Integer = -1
        ' Third pass: places the string areas one after another; nPrecLines is the last area that
        ' received an ORG.
        Dim lastOrgAdd As Integer = 0
        Dim nFinali1 As Integer = 0
        ' Re-walks VarS20 in the same order as the text pass, so nFinali1 meets the same
        ' ArrayStrS20 entries.
        For i = 0 To nVars - 1
            ' Altre variabili
            LabelInfo = "STR : " & nFinali1.ToString
            If FlgAnnulla Then
                Throw New ApplicationException(ResourcesLang(316))
            End If

            VarS20(i).FormWide = Replace(VarS20(i).FormWide, Chr(0), "0")

            Select Case (Convert.ToInt32(VarS20(i).FormWide, 16) And &HF8)


                Case VariabileTipo.VARS_BYTE_WIDE, VariabileTipo.VARS_STR

                    ' An entry with no text gets no ORG, and its variable keeps the Pointer set
                    ' earlier; the index still advances.
                    If (ArrayStrS20(nFinali1).Testo <> String.Empty) Then
                        ' Calcola l'ORG della variabile stringa
                        If (nPrecLines >= 0) Then
                            ' A later area follows the previous one: ORG "000200" with Dimensione
                            ' 48 gives 0x200 + 0x30 = "000230".
                            lastOrgAdd = Convert.ToInt32((ArrayStrS20(nPrecLines).ORG), 16)
                            ArrayStrS20(nFinali1).ORG = Hex(lastOrgAdd + ArrayStrS20(nPrecLines).Dimensione).PadLeft(6, "0")
                        Else
                            ' The first area follows the last variable; an ORG made of six NULs is
                            ' treated as address 0.
                            If VarS20(IDX_ORG).ORG = StrDup(6, Chr(0)) Then
                                lastOrgAdd = 0
                            Else
                                lastOrgAdd = Convert.ToInt32(VarS20(IDX_ORG).ORG, 16)
                            End If
                            ArrayStrS20(nFinali1).ORG = Hex(lastOrgAdd + VarS20(IDX_ORG).Dimensione).PadLeft(6, "0")
                        End If
                        ' Remembered so the bit-string pass can start after the last string area.
                        OffsetAddr = ArrayStrS20(nFinali1).ORG
                        ' The variable points at its text area, widened to the 8-digit pointer
                        ' format.
                        VarS20(i).Pointer = ArrayStrS20(nFinali1).ORG.PadLeft(8, "0")
                        ' Called after the ORG is set and before nPrecLines moves, so the next
                        ' area can read this area's Dimensione.
                        DimLen = TrovaDimensioneStrVariabile(nFinali1).Length
                        nPrecLines = nFinali1
                    End If
                    nFinali1 += 1

                Case Else
            End Select
        Next

        '*****************************************
        ' CALCOLO DEL PTR AREA STR_BIT VARIABILI
        '*****************************************

        lastOrgAdd = 0
        ' Fourth pass: the same layout for bit-string areas, restarting the chaining state.
        nPrecLines = -1
        ' Walks ArrayBitStrS20 in the same order the text pass used.
        Dim nFinaliBit As Integer = 0
        For i = 0 To nVars - 1
            LabelInfo = "BIT STR : " & nFinaliBit.ToString
            If FlgAnnulla Then
                Throw New ApplicationException(ResourcesLang(316))
            End If

            VarS20(i).FormWide = Replace(VarS20(i).FormWide, Chr(0), "0")
            Select Case (Convert.ToInt32(VarS20(i).FormWide, 16) And &HF8)
                Case VARS_BIT_STR
                    ' Entries without text get no ORG and keep the variable's earlier Pointer.
                    If (ArrayBitStrS20(nFinaliBit).Testo <> String.Empty) Then
                        ' Calcola l'ORG della variabile stringa
                        If (nPrecLines >= 0) Then
                            ' Later bit-string areas follow the previous one: previous ORG plus
                            ' its Dimensione.
                            lastOrgAdd = Convert.ToInt32((ArrayBitStrS20(nPrecLines).ORG), 16)
                            ArrayBitStrS20(nFinaliBit).ORG = Hex(lastOrgAdd + ArrayBitStrS20(nPrecLines).Dimensione).PadLeft(6, "0")
                        Else
                            If lastOrgAdd > 0 Then
                                lastOrgAdd = Convert.ToInt32(ArrayBitStrS20(nPrecLines).ORG, 16)
                                DecAddr = TrovaDimensioneBitStrVariabile(nPrecLines)
                                ArrayBitStrS20(nFinaliBit).ORG = Hex(lastOrgAdd + ArrayBitStrS20(nPrecLines).Dimensione).PadLeft(6, "0")
                            Else
                                ' The first bit-string area starts at OffsetAddr plus half of
                                ' DimLen, e.g. "000300" with DimLen 64 gives 0x300 + 32 =
                                ' "000320". The division yields a Double, which Hex rounds.
                                lastOrgAdd = Convert.ToInt32(OffsetAddr, 16)
                                ArrayBitStrS20(nFinaliBit).ORG = Hex(lastOrgAdd + (DimLen / 2)).PadLeft(6, "0")
                            End If
                        End If
                        ' Computed once the ORG is known, so the next bit-string area can chain on
                        ' this area's Dimensione.
                        DecAddr = TrovaDimensioneBitStrVariabile(nFinaliBit)

                        ' The variable points at its bit-string text area in the 8-digit pointer
                        ' format.
                        VarS20(i).Pointer = ArrayBitStrS20(nFinaliBit).ORG.PadLeft(8, "0")
                        nPrecLines = nFinaliBit
                    End If
                    ' Advances for every bit-string variable to stay aligned with ArrayBitStrS20.
                    nFinaliBit += 1
                Case Else

            End Select
        Next


    End Sub

End Class
