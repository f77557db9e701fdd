' Writes parts of a project into an open text file through the shared FileWriter, as bracketed
' section headers followed by key=value or address-separator-text lines. Each routine appends one
' section and neither opens nor closes the writer, so the caller must have it ready and must call
' the routines in the order the file should have. Most sections write an item count before the
' items, so a reader knows how many numbered keys follow. The symbol sections instead end with
' explicit End markers. The module-level counter Id is shared by several routines, and each one
' resets it to 0 before numbering its own items.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Module Funzioni_Programma

    ''' <summary>
    ''' Every key of a block starts with "FunB_" and its Posizione padded to four digits, so
    ''' Posizione 7 gives the header "[FunctionBlock_0007]" and keys such as "FunB_0007_Nome=...".
    ''' </summary>
    Public Sub SalvaFunctionBlock(ByVal FB As StrutturaFunctionBlock)
        Dim Cc, Cd, Cl As Integer
        Dim Riga As String

        FileWriter.WriteLine("[FunctionBlock_" & FB.Posizione.ToString().PadLeft(4, "0") & "]")
        'INFI
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Nome=" & FB.Nome)
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Titolo=" & FB.Titolo)
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Commento=" & FB.Commento)
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Mascherato=" & FB.Mascherato)
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Read_Only=" & FB.Read_Only)
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Dimensione_X=" & FB.Dimensione_X)
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Dimensione_Y=" & FB.Dimensione_Y)
        'Commenti linea
        For Cl = 0 To FB.Dimensione_Y - 1
            ' One line comment is saved per row, for rows 0 to Dimensione_Y - 1, so CommentiLinea
            ' must hold at least Dimensione_Y entries. Line breaks are removed so that a comment
            ' cannot spill onto the next file line and be misread as a new key.
            Riga = FB.CommentiLinea(Cl).Replace(ControlChars.Cr, String.Empty)
            Riga = Riga.Replace(ControlChars.CrLf, String.Empty)
            Riga = Riga.Replace(ControlChars.Lf, String.Empty)
            ' Rows whose comment ends up empty are not written, so a reader must treat a missing
            ' CLine key as an empty comment. Row 3 of block 7 becomes "FunB_0007_CLine_0003=text".
            If Riga <> String.Empty Then FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & _
                                                              "_CLine_" & Cl.ToString().PadLeft(4, "0") & "=" & Riga)
        Next
        'Componenti---------------------------------------------------------------------------------------------
        For Cc = 0 To FB.Componenti.Count - 1
            For Cd = 0 To FB.Componenti(Cc).Count - 1
                ' Only cells whose BitMap is above 1 are saved, and cells with 0 or 1 leave no
                ' keys at all. The key holds both grid indices, outer then inner, so Cc=2 and Cd=5
                ' give "FunB_0007_C_0002;0005_BitMap=...".
                If FB.Componenti(Cc)(Cd).BitMap > 1 Then
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_BitMap=" & FB.Componenti(Cc)(Cd).BitMap)
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_Commento=" & FB.Componenti(Cc)(Cd).Commento)
                    'Dati e altri operandi
                    For Cl = 0 To 3
                        ' Of the four operand slots, only those with non-empty Data are written,
                        ' each together with its DecHex, ConSegno and Puntatore values. The slot
                        ' number is not padded, as in "_Data(2)=".
                        If FB.Componenti(Cc)(Cd).Data(Cl) <> String.Empty Then
                            FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                                 "_Data(" & Cl.ToString() & ")=" & FB.Componenti(Cc)(Cd).Data(Cl))
                            FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                                 "_DecHex(" & Cl.ToString() & ")=" & FB.Componenti(Cc)(Cd).DecHex(Cl))
                            FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                                 "_ConSegno(" & Cl.ToString() & ")=" & FB.Componenti(Cc)(Cd).ConSegno(Cl))
                            FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                                 "_Puntatore(" & Cl.ToString() & ")=" & FB.Componenti(Cc)(Cd).Puntatore(Cl))
                        End If
                    Next
                    ' These fields follow the operand slots and are written for every saved cell,
                    ' whether or not any slot had data.
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_Fronte=" & FB.Componenti(Cc)(Cd).Fronte)
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_Incondizionato=" & FB.Componenti(Cc)(Cd).Incondizionato)
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_Indirizzo=" & FB.Componenti(Cc)(Cd).Indirizzo)
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_Mascherato=" & FB.Componenti(Cc)(Cd).Mascherato)
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_Strumento=" & FB.Componenti(Cc)(Cd).Strumento)
                    FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_C_" & Cc.ToString().PadLeft(4, "0") & ";" & Cd.ToString().PadLeft(4, "0") & _
                                         "_CasellaFunzione=" & FB.Componenti(Cc)(Cd).CasellaFunzione)
                End If
            Next
        Next
        'Fixed
        FileWriter.WriteLine("FunB_" & FB.Posizione.ToString().PadLeft(4, "0") & "_Fixed=" & FB.Fixed)
        'Variabili FB
        FileWriter.WriteLine("NUM_VAR_FB=" & FB.ElencoVarFB.Count)
        ' Variable keys are numbered by the running counter Id, unpadded and without the block's
        ' Posizione, for example "FunB_0_VarFB_Simbolico=...". The NUM_VAR_FB count just above
        ' tells a reader how many indices to expect.
        Id = 0
        For Each VarFB As StrutturaVariabileFunctionBlock In FB.ElencoVarFB
            FileWriter.WriteLine("FunB_" & Id & "_VarFB_Indirizzo=" & VarFB.Indirizzo)
            FileWriter.WriteLine("FunB_" & Id & "_VarFB_Simbolico=" & VarFB.Simbolico)
            FileWriter.WriteLine("FunB_" & Id & "_VarFB_Commento=" & VarFB.Commento)
            FileWriter.WriteLine("FunB_" & Id & "_VarFB_Tipo=" & VarFB.Tipo)
            FileWriter.WriteLine("FunB_" & Id & "_VarFB_Operando=" & VarFB.Operando)
            Id += 1
        Next
    End Sub

    ''' <summary>
    ''' Each line joins an operand address and its text with the caller's separator, with no key
    ''' name. ElencoOperandi is walked twice, once for symbols and once for comments, and operands
    ''' with empty text are skipped in each pass.
    ''' </summary>
    Public Sub SalvaEditorSimbolico(ByVal Simb_Separa As String)
        FileWriter.WriteLine(String.Empty)
        FileWriter.WriteLine("[Simbolici]")
        For Each Op As StrutturaOperandi In ElencoOperandi
            If Op.Simbolico <> String.Empty Then FileWriter.WriteLine(Op.Indirizzo & Simb_Separa & Op.Simbolico)
        Next
        FileWriter.WriteLine("[End Simbolici]")
        FileWriter.WriteLine(String.Empty)
        FileWriter.WriteLine("[Commenti]")
        For Each Op As StrutturaOperandi In ElencoOperandi
            If Op.Commento <> String.Empty Then FileWriter.WriteLine(Op.Indirizzo & Simb_Separa & Op.Commento)
        Next
        FileWriter.WriteLine("[End Commenti]")

        'NUOVA PARTE ---------------------------------------------------------------------------------------------------------------------
        If ElencoBIT_DATA.Count > 0 Then
            ' The bit-symbol section is written only when ElencoBIT_DATA has at least one key, so
            ' files without bit symbols contain no such section.
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("[Bit_Simbolici]")
            For Each Chiave As String In ElencoBIT_DATA.Keys
                ' Each dictionary key is followed by exactly 16 address, symbol and comment
                ' triples for indices 0 to 15, so every entry must hold at least 16 elements.
                ' Indices are padded to two digits, as in "Simbolico_07".
                FileWriter.WriteLine("DataBitKey" & Simb_Separa & Chiave)
                For Indice As Integer = 0 To 15
                    FileWriter.WriteLine("Indirizzo_" & Indice.ToString().PadLeft(2, "0") & Simb_Separa & ElencoBIT_DATA(Chiave)(Indice).Indirizzo)
                    FileWriter.WriteLine("Simbolico_" & Indice.ToString().PadLeft(2, "0") & Simb_Separa & ElencoBIT_DATA(Chiave)(Indice).Simbolico)
                    FileWriter.WriteLine("Commento_" & Indice.ToString().PadLeft(2, "0") & Simb_Separa & ElencoBIT_DATA(Chiave)(Indice).Commento)
                Next
            Next
            FileWriter.WriteLine("[End Bit_Simbolici]")
            FileWriter.WriteLine(String.Empty)
        End If
        '-------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Writes the table count, then for each table its name and every value, indexed by the table's
    ''' position and the value's four-digit index, for example "TabMOVT_1_Valore_0003=...".
    ''' </summary>
    Public Sub SalvaTabelleMOVT()
        FileWriter.WriteLine(String.Empty)
        FileWriter.WriteLine("[Tabelle MOVT]")
        FileWriter.WriteLine("NUM_TAB_MOVT=" & ElencoTabelleMOVT.Count)
        Id = 0
        For Each TbMV As StrutturaTabelleMOVT In ElencoTabelleMOVT
            FileWriter.WriteLine("TabMOVT_" & Id & "_Nome=" & TbMV.Nome)
            For Cl As Integer = 0 To TbMV.Valore.Count - 1
                FileWriter.WriteLine("TabMOVT_" & Id & "_Valore_" & Cl.ToString().PadLeft(4, "0") & "=" & TbMV.Valore(Cl))
            Next
            Id += 1
        Next
    End Sub

    ''' <summary>
    ''' Always writes eight table lists, indices 0 to 7, so ElencoTabelleHTML must hold at least
    ''' eight lists. Each list gets its own count line, and Id restarts at 0 for each list, so entry
    ''' numbers are local to their list, as in "NewTab_3_HTML_0_Testo=...".
    ''' </summary>
    Public Sub SalvaTabelleHTML()
        FileWriter.WriteLine(String.Empty)
        FileWriter.WriteLine("[Tabelle HTML]")
        For NumTB As Integer = 0 To 7
            FileWriter.WriteLine("NUM_TAB_HTML_" & NumTB.ToString() & "=" & ElencoTabelleHTML(NumTB).Count)
            Id = 0
            For Each TbHtml As StrutturaTabelleHTML In ElencoTabelleHTML(NumTB)
                FileWriter.WriteLine("NewTab_" & NumTB.ToString() & "_HTML_" & Id & "_Indirizzo=" & TbHtml.Indirizzo)
                FileWriter.WriteLine("NewTab_" & NumTB.ToString() & "_HTML_" & Id & "_Testo=" & TbHtml.Testo)
                FileWriter.WriteLine("NewTab_" & NumTB.ToString() & "_HTML_" & Id & "_ENA_Write=" & TbHtml.ENA_Write)
                FileWriter.WriteLine("NewTab_" & NumTB.ToString() & "_HTML_" & Id & "_Dimensione=" & TbHtml.Dimensione)
                Id += 1
            Next
        Next
    End Sub

    Public Sub SalvaSimulInput()
        FileWriter.WriteLine(String.Empty)
        FileWriter.WriteLine("[Simulatore Ingressi]")
        FileWriter.WriteLine("NUM_SIMUL_INPUT=" & ElencoInputSimul.Count)
        Id = 0
        For Each SI As StrutturaINPSimulatore In ElencoInputSimul
            FileWriter.WriteLine("SimulInp_" & Id & "_Nome=" & SI.Nome)
            FileWriter.WriteLine("SimulInp_" & Id & "_Sync=" & SI.Sync)
            ' The values are joined with no separator into one string. For example, three values
            ' "1", "0" and "1" give "101".
            Dim Valore As String = String.Empty
            For Indice As Integer = 0 To SI.Valore.Count - 1
                Valore &= SI.Valore(Indice)
            Next
            ' The number of values is carried in the key name itself, so the example above is
            ' saved as "SimulInp_0_Val_3=101".
            FileWriter.WriteLine("SimulInp_" & Id & "_Val_" & SI.Valore.Count & "=" & Valore)
            Id += 1
        Next
    End Sub

End Module
