' Rebuilds the shared Network list of a ladder program from a saved file, one key/value line per
' call, in one of two file formats. CaricaLadderFlash keeps network header values in module-level
' fields (TmpX, TmpY, TmpTitolo and others) until an N_Position line creates the network. It then
' writes each C_* field into the cell picked by the last C_X/C_Y, so the order of lines in the
' file matters. CaricaLadderLogicPaint reads the network, row, column and array index from fixed
' character offsets in each key. Both fill empty rows through MDIMain.CreaRigaVuotaComponenti,
' passing the target network in IdNet, and use Option Compare Text so that = and Select Case
' ignore case.
Option Compare Text

Imports System.Math
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Module Funzioni_Programma


    ''' <summary>
    ''' FileLine is the whole line and Valore its value. A negative PNet means the network index
    ''' comes from the file; otherwise the new network goes at PNet, or right after it when
    ''' FlgInFondo is set.
    ''' </summary>
    Sub CaricaLadderFlash(ByVal FileLine As String, ByVal Pos As Integer, ByVal Valore As String, ByVal FlgClearListNet As Boolean, ByVal PNet As Integer, ByVal FlgInFondo As Boolean)

        Dim ContL As Integer
        Dim I As Integer
        Dim N As Integer
        Dim Testo As String
        Dim NumRiga As Integer
        Dim P1 As Integer
        Dim P2 As Integer
        Dim K As Integer
        Dim J As Integer

        ' When PNet is negative, SavePosNet holds the index saved by the last N_Position line, so
        ' the C_* lines that arrive in later calls still address that network.
        Dim NetTmp As Integer = If((PNet < 0 And Network IsNot Nothing), SavePosNet, PNet)

        ' Normalises the separator in operand values to "." for the interpreted ladder and "_"
        ' otherwise, e.g. "FLAG_12" becomes "FLAG.12". String.StartsWith is case-sensitive even
        ' under Option Compare Text, so lowercase prefixes are left as they are. N_Name values
        ' skip this step.
        If Not FileLine.Contains("N_Name=") Then
            Dim Trovato As Boolean = Valore.StartsWith("DATA") Or Valore.StartsWith("FLAG") Or Valore.StartsWith("TIMER") Or Valore.StartsWith("TIM") Or Valore.StartsWith("COUNTER") Or Valore.StartsWith("CNT") Or Valore.StartsWith("SYS") Or Valore.StartsWith("KEY") Or _
                                    Valore.StartsWith("LED") Or Valore.StartsWith("RTF") Or Valore.StartsWith("INP") Or Valore.StartsWith("OUT") Or Valore.StartsWith("INPUT") Or Valore.StartsWith("OUTPUT") Or Valore.StartsWith("BLINK") Or Valore.StartsWith("FRZ")
            If Trovato Then
                If Terminale.LadderInterpretato Then
                    If Valore.Contains("_") Then
                        Valore = Valore.Replace("_"c, "."c)
                    End If
                Else
                    If Valore.Contains(".") Then
                        Valore = Valore.Replace("."c, "_"c)
                    End If
                End If
            End If
        End If


        If FileLine.Contains("Project_Name=") Then Exit Sub
        If FileLine.Contains("Current_Date=") Then Exit Sub
        If FileLine.Contains("Ladder_Version=") Then Exit Sub
        ' With FlgClearListNet the Network and FunctionBlock lists are replaced and filled with
        ' Valore empty networks, so that a later N_Position with negative PNet can index
        ' Network(Valore) directly. Without the flag the count is ignored.
        If FileLine.Contains("N_Number=") Then
            If FlgClearListNet Then
                Network = New List(Of StrutturaNetwork)
                Network.Clear()
                FunctionBlock = New List(Of StrutturaFunctionBlock)
                FunctionBlock.Clear()
                For N = 0 To CInt(Valore) - 1
                    Network.Add(New StrutturaNetwork)
                Next
            End If
            Exit Sub
        End If

        ' The N_* values below are only buffered until N_Position. TmpX and TmpY are later reused
        ' as component coordinates by C_X/C_Y, so N_X and N_Y must come before N_Position.
        If FileLine.Contains("N_Name=") Then
            TmpNomeVar = Valore
            Exit Sub
        End If

        If FileLine.Contains("N_X=") Then
            TmpX = CInt(Valore)
            Exit Sub
        End If

        If FileLine.Contains("N_Y=") Then
            TmpY = CInt(Valore)
            Exit Sub
        End If

        If FileLine.Contains("N_Title=") Then
            TmpTitolo = Valore
            Exit Sub
        End If

        If FileLine.Contains("N_Comment=") Then
            TmpCommento = Valore
            Exit Sub
        End If

        If FileLine.Contains("N_Commentato=") Then
            FlgTmpMask = Check_True(Valore)
            Exit Sub
        End If

        If FileLine.Contains("N_CommLinea=") Then
            TmpCommLinee = Valore
            Exit Sub
        End If

        If FileLine.Contains("N_Position=") Then

            ' Caller-chosen insertion: index PNet, or PNet+1 when appending after it.
            If PNet >= 0 Then
                'inserimento nuova network di appoggio nella posizione opportuna
                If FlgInFondo Then
                    NetTmp = PNet + 1
                End If
                Network.Insert(NetTmp, New StrutturaNetwork)
                If FlgClearListNet Then
                    Network(NetTmp).Posizione = CInt(FileLine.Substring(4, 4))
                Else
                    'inserimento normale
                    For Each Rete In Network
                        If Rete.Posizione >= NetTmp Then Rete.Posizione += 1
                    Next
                    Network(NetTmp).Posizione = NetTmp
                End If
            Else
                'inserimento in posizione Data
                NetTmp = CInt(Valore)
                SavePosNet = NetTmp
                Network(NetTmp).Posizione = CInt(Valore)
            End If
            Network(NetTmp).Nome = "Net." & Network(NetTmp).Posizione
            Network(NetTmp).Titolo = TmpTitolo
            Network(NetTmp).Commento = TmpCommento
            Network(NetTmp).Mascherato = FlgTmpMask
            Network(NetTmp).Read_Only = False
            Network(NetTmp).Dimensione_X = TmpX

            ' CreaRigaVuotaComponenti reads IdNet to find the target network, so IdNet is set
            ' before each of the TmpY calls; the C_* lines depend on these rows existing.
            For ContL = 0 To TmpY - 1
                'riempimento Componenti vuoti
                IdNet = NetTmp
                MDIMain.CreaRigaVuotaComponenti(2, ContL, False)
            Next

            'carico commenti linea
            If TmpCommLinee = String.Empty Then
                ' With no line comments only row 0 is cleared; any other rows keep their current
                ' value.
                Network(NetTmp).CommentiLinea(0) = String.Empty
            Else
                ' Entries are a 4-digit row number plus "#" followed by the text. For
                ' "0000#start0001#end", row 0 gets Substring(5,5)="start", row 1 gets
                ' Substring(15)="end", and the loop stops because tag "0002#" is missing. Any gap
                ' in the numbering also ends parsing.
                NumRiga = 0
                Do
                    Testo = NumRiga.ToString.PadLeft(4, "0"c) & "#"
                    P1 = TmpCommLinee.IndexOf(Testo)
                    Testo = (NumRiga + 1).ToString.PadLeft(4, "0"c) & "#"
                    P2 = TmpCommLinee.IndexOf(Testo)
                    ' Rows past CommentiLinea.Count are skipped while the loop goes on; a tag
                    ' found after the next one (P1 > P2) leaves that row empty.
                    If NumRiga < Network(NetTmp).CommentiLinea.Count And P1 >= 0 Then
                        If P2 >= 0 Then
                            If P1 > P2 Then
                                Network(NetTmp).CommentiLinea(NumRiga) = String.Empty
                            Else
                                Network(NetTmp).CommentiLinea(NumRiga) = TmpCommLinee.Substring(P1 + 5, P2 - P1 - 5)
                            End If

                        Else
                            Network(NetTmp).CommentiLinea(NumRiga) = TmpCommLinee.Substring(P1 + 5)
                        End If
                    End If
                    NumRiga += 1
                Loop While P1 >= 0 And P2 >= 0

            End If

            Exit Sub
        End If

        If FileLine.Contains("C_Number=") Then Exit Sub

        ' Address and comment wait until C_Y, so they must come before C_X/C_Y of the same
        ' component.
        If FileLine.Contains("C_Address=") Then
            TmpIndPlc = Valore
            Exit Sub
        End If

        If FileLine.Contains("C_Comment=") Then
            TmpCom = Valore
            Exit Sub
        End If

        If FileLine.Contains("C_X=") Then
            TmpX = CInt(Valore)
            Exit Sub
        End If

        ' C_Y fixes the cell, indexed row then column. Every later C_* line writes to
        ' Componenti(TmpY)(TmpX) until the next C_X/C_Y.
        If FileLine.Contains("C_Y=") Then
            TmpY = CInt(Valore)
            Network(NetTmp).Componenti(TmpY)(TmpX).Indirizzo = TmpIndPlc.ToUpper
            Network(NetTmp).Componenti(TmpY)(TmpX).Commento = TmpCom
            Exit Sub
        End If

        If FileLine.Contains("C_Bitmap=") Then
            ' Bitmap 61 is stored as 43.
            If CInt(Valore) = 61 Then Valore = "43"
            Network(NetTmp).Componenti(TmpY)(TmpX).BitMap = CInt(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Box=") Then Exit Sub

        If FileLine.Contains("C_Commentato=") Then

            ' Bitmaps 1, 30 to 41 and 44 are never masked whatever the file says, so C_Bitmap must
            ' come before C_Commentato.
            Select Case Network(NetTmp).Componenti(TmpY)(TmpX).BitMap
                Case 30 To 41, 44, 1
                    Network(NetTmp).Componenti(TmpY)(TmpX).Mascherato = False
                Case Else
                    Network(NetTmp).Componenti(TmpY)(TmpX).Mascherato = Check_True(Valore)
            End Select
            Exit Sub
        End If

        If FileLine.Contains("C_Flag_Top=") Then
            Network(NetTmp).Componenti(TmpY)(TmpX).Contact_Top = Check_True(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Flag_Bottom=") Then
            Network(NetTmp).Componenti(TmpY)(TmpX).Contact_Bottom = Check_True(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Flag_Left=") Then
            Network(NetTmp).Componenti(TmpY)(TmpX).Contact_Left = Check_True(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Flag_Right=") Then
            Network(NetTmp).Componenti(TmpY)(TmpX).Contact_Right = Check_True(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Object=") Then
            ' The file numbers objects from 1 and Strumento from 0, e.g. 7 becomes 6, the value
            ' tested in the C_Dato branch.
            Network(NetTmp).Componenti(TmpY)(TmpX).Strumento = CInt(Valore) - 1
            Exit Sub
        End If

        If FileLine.Contains("C_State=") Then
            ' All four DecHex flags get the inverse of the state: "1" gives False, "0" gives True.
            ' Fronte then takes the same value through CInt, so it must be numeric or CInt throws.
            For I = 0 To 3
                If Valore = "1" Then
                    Network(NetTmp).Componenti(TmpY)(TmpX).DecHex(I) = False
                ElseIf Valore = "0" Then
                    Network(NetTmp).Componenti(TmpY)(TmpX).DecHex(I) = True
                Else
                    Network(NetTmp).Componenti(TmpY)(TmpX).DecHex(I) = Not Check_True(Valore)
                End If
            Next
            Network(NetTmp).Componenti(TmpY)(TmpX).Fronte = CInt(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Refresh=") Then
            Network(NetTmp).Componenti(TmpY)(TmpX).Incondizionato = Check_True(Valore)
            Exit Sub
        End If

        If FileLine.Contains("C_Dato") Then
            'determino numero dato da assegnare al componente (da 01 a 03)
            J = CInt(FileLine.Substring(6, 1)) - 1
            ' A leading "*" marks a pointer and is removed before a leading "#"; e.g. "*#10"
            ' leaves Puntatore True and Data "10".
            Network(NetTmp).Componenti(TmpY)(TmpX).Puntatore(J) = False
            If Valore.StartsWith("*") Then
                Network(NetTmp).Componenti(TmpY)(TmpX).Puntatore(J) = True
                Valore = Valore.Substring(1)
            End If

            If Valore.StartsWith("#") Then
                'dovrebbe essere solo il constante
                Valore = Valore.Substring(1)
            End If

            ' For Strumento 6 the function named in Indirizzo is looked up without regard to case.
            ' A datum is kept only if J is below its Num_Dati, e.g. C_Dato3 is dropped for a
            ' function with two data. Unknown names keep every datum.
            If Network(NetTmp).Componenti(TmpY)(TmpX).Strumento = 6 Then
                Dim Trovato As Boolean = False
                For K = 0 To FunzioniLadder.Count - 1
                    If FunzioniLadder(K).Nome = Network(NetTmp).Componenti(TmpY)(TmpX).Indirizzo Then
                        If FunzioniLadder(K).Num_Dati > J Then
                            Network(NetTmp).Componenti(TmpY)(TmpX).Data(J) = Valore.ToUpper
                        End If
                        Trovato = True
                        Exit For
                    End If
                Next
                If Not Trovato Then
                    Network(NetTmp).Componenti(TmpY)(TmpX).Data(J) = Valore.ToUpper
                End If
            Else
                Network(NetTmp).Componenti(TmpY)(TmpX).Data(J) = Valore.ToUpper
            End If

            ' The third datum ends the component, so only components whose file has C_Dato3 are
            ' rewritten here and passed to Set_Flags.
            Select Case J

                Case 2
                    With Network(NetTmp).Componenti(TmpY)(TmpX)
                        ' per correzioni in lettura sorgente ladder
                        Select Case .Indirizzo
                            Case "BLD", "BAND", "BOR", "BLD_NOT", "BAND_NOT", "BOR_NOT",
                                    "BLDN", "BANDN", "BORN", "BOUT", "BOUTN", "BOUT_NOT"

                                Select Case .Indirizzo
                                    Case "BLD", "BAND", "BOR"
                                        .Strumento = 1
                                        .BitMap = 2
                                    Case "BLDN", "BANDN", "BORN", "BLD_NOT", "BAND_NOT", "BOR_NOT"
                                        .Strumento = 2
                                        .BitMap = 9
                                    Case "BOUT"
                                        .Strumento = 3
                                        .BitMap = 16
                                    Case Else
                                        .Strumento = 3
                                        .BitMap = 23
                                End Select
                                ' Bit instructions move their operand: for "BAND" with Data(0)="X"
                                ' and Data(1)="FLAG.5", Indirizzo becomes "FLAG.5", Data(1)
                                ' becomes "X", and Data(0) gets the operand's symbolic name, or
                                ' empty if IdOperandi lacks it.
                                .Indirizzo = .Data(1)
                                .Data(1) = .Data(0)
                                .Data(0) = If(IdOperandi.ContainsKey(.Indirizzo), ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico, String.Empty)

                            Case Else
                        End Select
                        'compatibilità con versioni precedenti del programma per files salvati
                        Call Funzioni_Ladder.Set_Flags(.BitMap, Network(NetTmp).Componenti(TmpY).Item(TmpX))
                    End With
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Only the key part before Pos is matched, so text inside a value cannot select a branch. The
    ''' ElseIf order matters: keys holding "_C_" are handled as cells before the network-level
    ''' "_Commento" and "_Mascherato" tests.
    ''' </summary>
    Sub CaricaLadderLogicPaint(ByVal FileLine As String, ByVal Pos As Integer, ByVal Valore As String, ByVal FlgClearListNet As Boolean, ByVal PNet As Integer)

        Dim ContL As Integer
        Dim ValnPos As Integer
        ' With negative PNet each call goes to the last network, so fields after a "_Nome" line
        ' fill the network it appended. With PNet set, every line goes to index PNet.
        Dim TmpNet As Integer = If(PNet < 0 And Network IsNot Nothing, Network.Count - 1, PNet)

        If FileLine.Substring(0, Pos).Contains("_Nome") Then

            ' Appends when PNet is negative, otherwise inserts at PNet.
            If PNet < 0 Then TmpNet += 1
            Network.Insert(TmpNet, New StrutturaNetwork)

            If FlgClearListNet Then
                Network(TmpNet).Posizione = CInt(FileLine.Substring(4, 4))
            Else
                ' Unlike the other format, the shifted networks are also renamed here, e.g.
                ' "Net.2" becomes "Net.3".
                For Each Rete In Network
                    If Rete.Posizione >= TmpNet Then Rete.Posizione += 1 : Rete.Nome = "Net." & Rete.Posizione
                Next
                Network(TmpNet).Posizione = TmpNet
            End If
            Network(TmpNet).Nome = "Net." & Network(TmpNet).Posizione

        ElseIf FileLine.Substring(0, Pos).Contains("_Titolo") Then
            Network(TmpNet).Titolo = Valore

        ElseIf FileLine.Substring(0, Pos).Contains("_Read_Only") Then
            Network(TmpNet).Read_Only = Check_True(Valore)

        ElseIf FileLine.Substring(0, Pos).Contains("_Dimensione_X") Then
            Network(TmpNet).Dimensione_X = CInt(Valore)
        ElseIf FileLine.Substring(0, Pos).Contains("_Dimensione_Y") Then
            ' Creates the rows that the cell keys index, so _Dimensione_Y must come before any
            ' "_C_" key of the same network.
            For ContL = 0 To CInt(Valore) - 1
                'riempimento Componenti vuoti
                IdNet = TmpNet
                MDIMain.CreaRigaVuotaComponenti(2, ContL, False)
            Next

        ElseIf FileLine.Substring(0, Pos).Contains("_CLine") Then
            ' The row number is read as four characters starting at offset 15 of the key.
            ValnPos = CInt(FileLine.Substring(15, 4))
            Network(TmpNet).CommentiLinea(ValnPos) = Valore

        ElseIf FileLine.Substring(0, Pos).Contains("_C_") Then
            'prende la posizine della riga
            Dim Rig As Integer = CInt(FileLine.Substring(11, 4))
            'Prende la posizione della Colonna
            Dim Col As Integer = CInt(FileLine.Substring(16, 4))
            If FileLine.Substring(0, Pos).Contains("_BitMap") Then
                ' Set_Flags runs as soon as the bitmap is read, deriving the cell's flags from
                ' that bitmap.
                Network(TmpNet).Componenti(Rig)(Col).BitMap = CInt(Valore)
                Call Funzioni_Ladder.Set_Flags(Network(TmpNet).Componenti(Rig)(Col).BitMap, Network(TmpNet).Componenti(Rig)(Col))
            ElseIf FileLine.Substring(0, Pos).Contains("_Commento") Then
                Network(TmpNet).Componenti(Rig)(Col).Commento = Valore

            ElseIf FileLine.Substring(0, Pos).Contains("_Data(") Then
                Dim Dato As Integer = CInt(FileLine.Substring(26, 1))
                Network(TmpNet).Componenti(Rig)(Col).Data(Dato) = Valore

            ElseIf FileLine.Substring(0, Pos).Contains("_DecHex(") Then
                Dim Bcd As Integer = CInt(FileLine.Substring(28, 1))
                Network(TmpNet).Componenti(Rig)(Col).DecHex(Bcd) = Check_True(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_ConSegno(") Then
                Dim Seg As Integer = CInt(FileLine.Substring(30, 1))
                Network(TmpNet).Componenti(Rig)(Col).ConSegno(Seg) = Check_True(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_Puntatore(") Then
                Dim Punt As Integer = CInt(FileLine.Substring(31, 1))
                Network(TmpNet).Componenti(Rig)(Col).Puntatore(Punt) = Check_True(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_Fronte") Then
                Network(TmpNet).Componenti(Rig)(Col).Fronte = CInt(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_Incondizionato") Then
                Network(TmpNet).Componenti(Rig)(Col).Incondizionato = Check_True(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_Indirizzo") Then
                ' Under the interpreted ladder "BTST" is loaded as "BLD"; because of Option
                ' Compare Text, lowercase "btst" matches too.
                If Terminale.LadderInterpretato And Valore = "BTST" Then Valore = "BLD"
                Network(TmpNet).Componenti(Rig)(Col).Indirizzo = Valore

            ElseIf FileLine.Substring(0, Pos).Contains("_Mascherato") Then
                Network(TmpNet).Componenti(Rig)(Col).Mascherato = Check_True(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_Strumento") Then
                Network(TmpNet).Componenti(Rig)(Col).Strumento = CInt(Valore)

            ElseIf FileLine.Substring(0, Pos).Contains("_CasellaFunzione") Then
                Network(TmpNet).Componenti(Rig)(Col).CasellaFunzione = CInt(Valore)
            End If

        ElseIf FileLine.Substring(0, Pos).Contains("_Commento") Then
            ' Reached only when the key has no "_C_", so it sets the comment of the network, not
            ' of a cell.
            Network(TmpNet).Commento = Valore

        ElseIf FileLine.Substring(0, Pos).Contains("_Mascherato") Then
            Network(TmpNet).Mascherato = Check_True(Valore)

        End If

    End Sub


End Module
