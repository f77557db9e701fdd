Option Compare Text
' Ladder: repair of loaded/imported networks, operand checks, function blocks (files, inputs/outputs, viewer), paste into grids.

Imports System.IO

Partial Module Funzioni_Ladder

    ' FB reserved ranges of the family that wrote the .fb file being read (-1 = same terminal, no conversion)
    Private IniDataFBFile As Integer = -1
    Private IniFlagFBFile As Integer = -1

    ''' <summary>Creates the function block list with its first, empty block.</summary>
    Public Sub InizializzaFunctionBlock()
        FunctionBlock = New List(Of StrutturaFunctionBlock)
        ImpostaCampiDataFlagFB()
        MDIMain.AggiungiFunctionBlock(0, False)
        IdFB = 0
    End Sub

    ''' <summary>Fills ElencoInpFB and ElencoOutFB with the actual parameters of a block call ("I:a,b," and "O:c,").</summary>
    Public Sub EstraiInpOutFB(ByVal Comp As StrutturaComponente)
        ElencoInpFB = ListaParametriFB(Comp.Data(0))
        ElencoOutFB = ListaParametriFB(Comp.Data(1))
    End Sub

    Private Function ListaParametriFB(ByVal Testo As String) As List(Of String)
        Dim Lista As New List(Of String)
        If Testo Is Nothing OrElse Testo.Length < 2 Then Return Lista
        Testo = Testo.Substring(2)
        If Testo.EndsWith(",") Then Testo = Testo.Substring(0, Testo.Length - 1)
        If Testo <> String.Empty Then Lista.AddRange(Testo.Split(","c))
        Return Lista
    End Function

    ''' <summary>Moves a DATA/FLAG operand of the FB range of the family that wrote the .fb file into the same place
    ''' of the FB range of this terminal. Other values are returned unchanged.</summary>
    Public Function ConvertiVarFB(ByVal Valore As String) As String
        For Each Area As String In New String() {"DATA", "FLAG"}
            Dim IniFile As Integer = If(Area = "DATA", IniDataFBFile, IniFlagFBFile)
            Dim Prefisso As String = Area & Separatore
            If IniFile >= 0 AndAlso Valore.StartsWith(Prefisso) AndAlso IsNumeric(Valore.Substring(Prefisso.Length)) Then
                Dim Numero As Integer = CInt(Valore.Substring(Prefisso.Length))
                Dim Ini As Integer = If(Area = "DATA", IniDataFB, IniFlagFB)
                Dim Fin As Integer = If(Area = "DATA", FinDataFB, FinFlagFB)
                If Numero >= IniFile AndAlso Numero <= IniFile + (Fin - Ini) Then Return Prefisso & (Ini + Numero - IniFile).ToString
            End If
        Next
        Return Valore
    End Function

    ''' <summary>Appends the function block saved in an .fb file (first line: family of the terminal, last: END).</summary>
    Public Function ApriFileFunctionBlock(ByVal NomeFile As String, ByVal FlgSalvaUndo As Boolean) As Boolean
        Try
            Dim Righe() As String = File.ReadAllLines(NomeFile, System.Text.Encoding.UTF8)
            If Righe.Length = 0 Then Return False
            Select Case Righe(0).Trim
                Case "ARM,SERIES_100" : IniDataFBFile = 8142 : IniFlagFBFile = 206
                Case "ARM,SERIES_200" : IniDataFBFile = 8142 : IniFlagFBFile = 1998
                Case "CanOpen" : IniDataFBFile = 12238 : IniFlagFBFile = 1998
                Case "Micro36109" : IniDataFBFile = 974 : IniFlagFBFile = 206
                Case "Versione_D" : IniDataFBFile = 1998 : IniFlagFBFile = 206
                Case "Standard" : IniDataFBFile = 880 : IniFlagFBFile = 206
                Case Else
                    MessageBox.Show(NomeFile, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
            End Select
            ImpostaCampiDataFlagFB()
            If FlgSalvaUndo Then SalvaUndo(12, True)
            Dim NumFB As Integer = FunctionBlock.Count
            For i As Integer = 1 To Righe.Length - 1
                If Righe(i) = "END" Then Exit For
                Dim Pos As Integer = Righe(i).IndexOf("=")
                If Pos > 0 Then CaricaFunctionBlocks(Righe(i), Pos, Righe(i).Substring(Pos + 1), False, -1)
            Next
            If FunctionBlock.Count = NumFB Then Return False
            For Each VarFB As StrutturaVariabileFunctionBlock In FunctionBlock(FunctionBlock.Count - 1).ElencoVarFB
                VarFB.Operando = ConvertiVarFB(VarFB.Operando)
            Next
            IdFB = FunctionBlock.Count - 1
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            IniDataFBFile = -1
            IniFlagFBFile = -1
        End Try
    End Function

    ''' <summary>Shows in frmFunctionBlock the block called by the cell Comp, with its parameters and online values.</summary>
    Public Sub AggiornaVisualizzaFunctionBlock(ByVal Comp As StrutturaComponente)
        If Comp.Fronte < 0 OrElse Comp.Fronte >= FunctionBlock.Count Then Exit Sub
        CompFunBlock = Comp
        IdFBInsert = Comp.Fronte
        EstraiInpOutFB(Comp)
        frmFunctionBlock.MostraBlocco(Comp)
        If Not frmFunctionBlock.Visible Then frmFunctionBlock.Show(MDIMain)
    End Sub

    ''' <summary>Clears the cached images of every ladder cell; with FlgSimbolici the symbol shown in each
    ''' contact, coil, timer and counter follows the symbol table again.</summary>
    Public Sub PulisciImg_AggiornaSimb_Comp(ByVal FlgSimbolici As Boolean)
        Dim Elenchi As New List(Of StrutturaNetwork)
        If Network IsNot Nothing Then Elenchi.AddRange(Network)
        If FunctionBlock IsNot Nothing Then Elenchi.AddRange(FunctionBlock)
        For Each Net As StrutturaNetwork In Elenchi
            For Each Riga As List(Of StrutturaComponente) In Net.Componenti
                For Each Comp As StrutturaComponente In Riga
                    Comp.CompImage = Nothing
                    ' A network element follows its old symbol to the operand that now carries it.
                    If FlgSimbolici AndAlso Network.Contains(Net) Then AggiornaSimboliciComponente(Comp, Network.IndexOf(Net), Net.Componenti.IndexOf(Riga), Riga.IndexOf(Comp))
                    If FlgSimbolici AndAlso (Comp.Strumento >= 1 AndAlso Comp.Strumento <= 4 OrElse Comp.Strumento = 7 OrElse Comp.Strumento = 8) _
                       AndAlso Not Comp.Indirizzo.Contains("DATA") AndAlso IdOperandi.ContainsKey(Comp.Indirizzo) Then
                        Comp.Data(0) = ElencoOperandi(IdOperandi(Comp.Indirizzo)).Simbolico
                    End If
                Next
            Next
        Next
        FlgFirstViewNet = True
    End Sub

    ''' <summary>True when operand i of the function at n, r, c fits the kinds that Funzioni_Ladder.cfg allows for it.</summary>
    Public Function ControllaOperandiFunzione(ByVal n As Integer, ByVal r As Integer, ByVal c As Integer, ByVal i As Integer) As Boolean
        Dim Comp As StrutturaComponente = Network(n).Componenti(r)(c)
        Dim Valore As String = Comp.Data(i)
        If Valore = String.Empty OrElse Not IdFunzioni.ContainsKey(Comp.Indirizzo) Then Return True
        Dim Tipi As String = FunzioniLadder(IdFunzioni(Comp.Indirizzo)).Operandi(i)
        If IdOperandi.ContainsKey(Valore) Then
            Dim Area As String = Valore.Substring(0, Math.Max(0, Valore.IndexOf(Separatore)))
            If Area = String.Empty Then Return False
            Return Tipi.Contains(Area) OrElse (Tipi.Contains("TIMCNT") AndAlso (Area.StartsWith("TIM") OrElse Area.StartsWith("CNT"))) OrElse
                   (Tipi.Contains("OPERAND") AndAlso Area <> "DATA")
        End If
        Return Tipi.Contains("LABEL") OrElse (IsNumeric(Valore) AndAlso (Tipi.Contains("CONST") OrElse Tipi.Contains("BIT") OrElse Tipi.Contains("SYS")))
    End Function

    ''' <summary>Keeps the 4 cells of a timer or counter at n, r, c equal after its address or operands changed.</summary>
    Public Sub CorreggiTimCnt(ByVal n As Integer, ByVal r As Integer, ByVal c As Integer)
        Copia_4_Caselle(2, False, Network(n).Componenti(r)(c), n, r, c)
    End Sub

    ''' <summary>Repairs a contact or coil of an imported/old network: its symbol follows its address and its
    ''' BitMap follows its tool.</summary>
    Public Sub CorreggiContattiLadderFlash(ByVal n As Integer, ByVal r As Integer, ByVal c As Integer)
        With Network(n).Componenti(r)(c)
            If Not .Indirizzo.Contains("DATA") Then .Data(0) = If(IdOperandi.ContainsKey(.Indirizzo), ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico, String.Empty)
            .BitMap = BitMapComponente(Network(n).Componenti(r)(c))
            Set_Flags(.BitMap, Network(n).Componenti(r)(c))
            .CompImage = Nothing
        End With
    End Sub

    ''' <summary>Repairs one cell of a function (tool 6): BitMap from its place in the block, no operands beyond Num_Dati,
    ''' and the same name and operands as the top-left cell.</summary>
    Public Sub CorreggiFunzioni(ByVal Net As Integer, ByVal Y As Integer, ByVal X As Integer)
        Dim Comp As StrutturaComponente = Network(Net).Componenti(Y)(X)
        If Comp.CasellaFunzione < 1 OrElse Comp.CasellaFunzione > 4 Then Comp.CasellaFunzione = 1
        Dim r0 As Integer = Y, c0 As Integer = X
        OrigineBlocco(Comp, r0, c0)
        If r0 >= 0 AndAlso c0 >= 0 AndAlso Comp.CasellaFunzione > 1 Then Copia_4_Caselle(2, False, Network(Net).Componenti(r0)(c0), Net, r0, c0)
        If IdFunzioni IsNot Nothing AndAlso IdFunzioni.ContainsKey(Comp.Indirizzo) Then
            For i As Integer = FunzioniLadder(IdFunzioni(Comp.Indirizzo)).Num_Dati To 3
                Comp.Data(i) = String.Empty
            Next
        End If
        Comp.BitMap = BitMapComponente(Comp)
        Set_Flags(Comp.BitMap, Comp)
        Comp.CompImage = Nothing
    End Sub

    ''' <summary>Completes 4-cell blocks stored one column wide (old ladder files): the column on the right gets
    ''' the cells 2 and 4 of each block.</summary>
    Public Sub CorreggiFunzioniLadderW(ByVal Net As Integer)
        With Network(Net)
            For r As Integer = 0 To .Dimensione_Y - 1
                For c As Integer = 0 To .Dimensione_X - 1
                    Dim Comp As StrutturaComponente = .Componenti(r)(c)
                    If Not StrLadder_4_Caselle(Comp.Strumento) Then Continue For
                    If Comp.CasellaFunzione = 0 Then Comp.CasellaFunzione = 1
                    If Comp.CasellaFunzione <> 1 AndAlso Comp.CasellaFunzione <> 3 Then Continue For
                    If c + 1 >= .Dimensione_X Then
                        IdNet = Net
                        MDIMain.CreaColonnaVuotaComponenti(.Dimensione_X, False)
                    End If
                    Dim Destra As StrutturaComponente = .Componenti(r)(c + 1)
                    If Destra.Strumento <> Comp.Strumento OrElse Destra.CasellaFunzione <> Comp.CasellaFunzione + 1 Then
                        MDIMain.CopiaComponenteLadder(Comp, Destra)
                        Destra.CasellaFunzione = Comp.CasellaFunzione + 1
                    End If
                    c += 1
                Next
            Next
        End With
    End Sub

    ''' <summary>Completes and normalises the 4-cell blocks of a network: the row below gets the cells 3 and 4,
    ''' every cell gets the BitMap of its place.</summary>
    Public Sub CorreggiFunzioniLadderH(ByVal Net As Integer)
        With Network(Net)
            For r As Integer = 0 To .Dimensione_Y - 1
                For c As Integer = 0 To .Dimensione_X - 1
                    Dim Comp As StrutturaComponente = .Componenti(r)(c)
                    If Not StrLadder_4_Caselle(Comp.Strumento) OrElse (Comp.CasellaFunzione <> 1 AndAlso Comp.CasellaFunzione <> 2) Then Continue For
                    If r + 1 >= .Dimensione_Y Then
                        IdNet = Net
                        MDIMain.CreaRigaVuotaComponenti(2, .Dimensione_Y, False)
                    End If
                    Dim Sotto As StrutturaComponente = .Componenti(r + 1)(c)
                    If Sotto.Strumento <> Comp.Strumento OrElse Sotto.CasellaFunzione <> Comp.CasellaFunzione + 2 Then
                        MDIMain.CopiaComponenteLadder(Comp, Sotto)
                        Sotto.CasellaFunzione = Comp.CasellaFunzione + 2
                    End If
                Next
            Next
            For r As Integer = 0 To .Dimensione_Y - 1
                For c As Integer = 0 To .Dimensione_X - 1
                    Dim Comp As StrutturaComponente = .Componenti(r)(c)
                    If StrLadder_4_Caselle(Comp.Strumento) Then
                        Comp.BitMap = BitMapComponente(Comp)
                        Set_Flags(Comp.BitMap, Comp)
                        Comp.CompImage = Nothing
                    End If
                Next
            Next
        End With
    End Sub

    ''' <summary>After an old (flash) project is opened: completes its blocks and repairs contacts, coils and functions.</summary>
    Public Sub ControllaNetworkProgetto()
        For Net As Integer = 0 To Network.Count - 1
            CorreggiFunzioniLadderW(Net)
            CorreggiFunzioniLadderH(Net)
            For Y As Integer = 0 To Network(Net).Dimensione_Y - 1
                For X As Integer = 0 To Network(Net).Dimensione_X - 1
                    Select Case Network(Net).Componenti(Y)(X).Strumento
                        Case 1 To 4 : CorreggiContattiLadderFlash(Net, Y, X)
                        Case 6 : CorreggiFunzioni(Net, Y, X)
                    End Select
                Next
            Next
        Next
    End Sub

    ''' <summary>Pastes the clipboard text into a grid from its current cell: one line per row; with FlgCommenti the
    ''' lines become the ladder line comments, otherwise tabs spread a line over the following columns.</summary>
    Public Sub IncollaStringaDGV(ByVal Dgv As DataGridView, ByVal FlgCommenti As Boolean)
        If Not Clipboard.ContainsText() OrElse Dgv.CurrentCell Is Nothing Then Exit Sub
        Dim Righe() As String = Clipboard.GetText().Replace(vbCr, String.Empty).TrimEnd(ControlChars.Lf).Split(ControlChars.Lf)
        Dim Riga0 As Integer = Dgv.CurrentCell.RowIndex, Col0 As Integer = Dgv.CurrentCell.ColumnIndex
        Dgv.EndEdit()
        For i As Integer = 0 To Righe.Length - 1
            If Riga0 + i >= Dgv.RowCount Then Exit For
            If FlgCommenti Then
                Dgv(Col0, Riga0 + i).Value = Righe(i)
                Dgv.CurrentCell = Dgv(Col0, Riga0 + i)
                MDIMain.MemorizzaCommentiLinea()
            Else
                Dim Campi() As String = Righe(i).Split(ControlChars.Tab)
                For j As Integer = 0 To Campi.Length - 1
                    If Col0 + j >= Dgv.ColumnCount Then Exit For
                    If Not Dgv(Col0 + j, Riga0 + i).ReadOnly Then Dgv(Col0 + j, Riga0 + i).Value = Campi(j)
                Next
            End If
        Next
    End Sub

End Module
