' Reads terminal definitions from Resources\Terminal.cfg under WorkDirectory, a text file of
' [name] sections holding KEY=value lines, in one of two modes chosen by FlgLeggiConfig. With
' False, it scans the whole file to rebuild frmNuovo's per-terminal lookups for PLC, ARM, display
' kind and colour. In that mode it lists in cmbTerminali only the sections whose PASSWORD value
' passes frmActivationCode.CheckPasswordAttivazione, then refills cmbProgrammazione. With True, it
' finds the section named TerminaleScelto and copies its keys into the shared Terminale object and
' several module-level counters, calling further setup routines as certain keys are met.
' Terminale.Programmazione is read from cmbProgrammazione's selection, so it depends on the
' listing pass having filled and set that combo; Option Compare Text makes every = and Select Case
' string test here case-insensitive.
Option Compare Text
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text

Partial Module Funzioni_Programma

    ''' <summary>
    ''' Returns True only in load mode, and only when the chosen section was read to its end: either
    ''' a PASSWORD key or a non-empty line without a usable '=', such as the next header. In listing
    ''' mode FlgTrovatoTerm never leaves 0, so the result is False even when the list was built. A
    ''' missing file or any exception also gives False and clears FlgOK.
    ''' </summary>
    Public Function CercaTerminali(ByVal FlgLeggiConfig As Boolean, ByVal TerminaleScelto As String) As Boolean
        ' Checking first turns a missing file into a localized message. The reader below is
        ' created outside the Try, so a failure to open it after this check reaches the caller
        ' instead of the Catch.
        If Not System.IO.File.Exists(WorkDirectory & "\Resources\Terminal.cfg") Then
            MessageBox.Show(ResourcesLang(109) & WorkDirectory & "\Resources\Terminal.cfg " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Return False
        End If
        Dim MyFile As New System.IO.StreamReader(WorkDirectory & "\Resources\Terminal.cfg", System.Text.Encoding.UTF8)
        Dim strTesto, strCode As String
        ' Parse state: 0 while looking for the chosen section, 1 while reading its keys, 2 once it
        ' is finished. The loop stops at 2, and listing mode leaves it at 0, so every line of the
        ' file is read.
        Dim FlgTrovatoTerm As Byte = 0
        Dim strNomeTerm As String = String.Empty
        Dim posVirg, posVirg1, posVirg2, posVirg3, posVirg4, i, i1, i2, i3, i4, i5, i6, i7, i8, Ciclo, NumFiltri, NumTimers, NumCounters, NumFlags, j, j1, j2, j3, j4, j5, j6, j7, j8, j9 As Integer
        Try
            ' All four lookups are emptied in both modes, so a load call also discards what an
            ' earlier listing pass collected in them.
            frmNuovo.TerminalePLC.Clear()
            frmNuovo.TerminaleARM.Clear()
            frmNuovo.TerminaleGraphic.Clear()
            frmNuovo.TerminaleColor.Clear()
            If Not FlgLeggiConfig Then frmNuovo.cmbTerminali.Items.Clear()
            Do Until (MyFile.EndOfStream Or FlgTrovatoTerm >= 2)
                strTesto = MyFile.ReadLine
                ' Empty lines are skipped in both modes, which is what keeps the Substring(0, 1)
                ' tests below from throwing.
                If strTesto.Length > 0 Then
                    If Not FlgLeggiConfig Then
                        ' A header such as [T70] gives strNomeTerm = T70 by dropping the first and
                        ' last characters, so the closing bracket is expected to be the last
                        ' character. A lone [ makes the length negative and ends the scan through
                        ' the Catch.
                        If strTesto.Substring(0, 1) = "[" Then strNomeTerm = strTesto.Substring(1, strTesto.Length - 2)
                        ' The value is read from index 4, so the separator is assumed to sit right
                        ' after PLC, as in PLC=YES. Any line merely starting with PLC also enters
                        ' this branch.
                        If strTesto.Length > 3 AndAlso strTesto.Substring(0, 3).ToUpper = "PLC" Then
                            If Not strNomeTerm = String.Empty Then frmNuovo.TerminalePLC.Add(strNomeTerm, (strTesto.Substring(4).ToUpper = "YES"))
                        End If
                        If strTesto.Length > 7 AndAlso strTesto.Substring(0, 7).ToUpper = "OPZIONI" Then
                            ' The ARM flag is the four characters at the fixed index 85 of the
                            ' OPZIONI line, so it depends on the exact width of every field before
                            ' it. A line shorter than 89 characters throws and aborts the listing.
                            If Not strNomeTerm = String.Empty Then frmNuovo.TerminaleARM.Add(strNomeTerm, (strTesto.Substring(85, 4).ToUpper = "TRUE"))
                        End If
                        ' Including the '=' in the test keeps DISPLAYCOLORI and DISPLAYPOSITION
                        ' lines out of this branch. TEXT maps to 1, GRAPHIC to 2 and anything else
                        ' to 0.
                        If strTesto.Length > 8 AndAlso strTesto.Substring(0, 8).ToUpper = "DISPLAY=" Then
                            If Not strNomeTerm = String.Empty Then
                                If strTesto.Substring(8).ToUpper = "TEXT" Then
                                    frmNuovo.TerminaleGraphic.Add(strNomeTerm, 1)
                                ElseIf strTesto.Substring(8).ToUpper = "GRAPHIC" Then
                                    frmNuovo.TerminaleGraphic.Add(strNomeTerm, 2)
                                Else
                                    frmNuovo.TerminaleGraphic.Add(strNomeTerm, 0)
                                End If
                            End If
                        End If
                        If strTesto.Length > 13 AndAlso strTesto.Substring(0, 13).ToUpper = "DISPLAYCOLORI" Then
                            ' Stores the raw text after DISPLAYCOLORI= without upper-casing. For
                            ' example, YES,16 is kept as written for later use.
                            If Not strNomeTerm = String.Empty Then frmNuovo.TerminaleColor.Add(strNomeTerm, CStr(strTesto.Substring(14)))
                        End If
                        ' In listing mode PASSWORD closes a section. The name is listed only if
                        ' the text after '=' passes the activation check, and strNomeTerm is then
                        ' emptied, so lines after it up to the next header add nothing to the
                        ' lookups.
                        If strTesto.Length > 8 AndAlso strTesto.Substring(0, 8).ToUpper = "PASSWORD" Then
                            posVirg = strTesto.IndexOf("=")
                            If frmActivationCode.CheckPasswordAttivazione(strTesto.Substring(posVirg + 1).ToUpper) Then frmNuovo.cmbTerminali.Items.Add(strNomeTerm)
                            strNomeTerm = String.Empty
                        End If
                    ElseIf FlgTrovatoTerm = 0 Then
                        ' Header names are compared with TerminaleScelto case-insensitively
                        ' because of Option Compare Text.
                        If strTesto.Substring(0, 1) = "[" Then
                            If TerminaleScelto = strTesto.Substring(1, strTesto.Length - 2) Then
                                Terminale.Nome = TerminaleScelto
                                ' Programmazione is True when the first entry of
                                ' cmbProgrammazione, ResourcesLang(104), is selected. With an
                                ' empty combo the index is -1 and it is False.
                                Terminale.Programmazione = (frmNuovo.cmbProgrammazione.SelectedIndex = 0)
                                FlgTrovatoTerm = 1
                            End If
                        End If
                    ElseIf FlgTrovatoTerm = 1 Then
                        posVirg = strTesto.IndexOf("=")
                        ' A line whose '=' is missing or at position 0 ends the section. Since
                        ' empty lines never reach this point, the next [header] normally plays
                        ' this role, and the load still counts as found even if no PASSWORD key
                        ' was met.
                        If posVirg > 0 Then
                            With Terminale
                                ' Keys are matched after upper-casing, and unknown keys fall
                                ' through the Select Case untouched. Terminale fields whose keys
                                ' are absent from the section keep whatever an earlier load left
                                ' in them.
                                strCode = strTesto.Substring(0, posVirg).ToUpper
                                Select Case strCode
                                    Case "PATHBOOT"
                                        .PathBoot = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PATHSYS"
                                        .PathSys = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "FLGINVPAGPLC"
                                        .FlgInvPagPlc = (strTesto.Substring(posVirg + 1).ToUpper = "YES")
                                    Case "AUTOUPDATE"
                                        .AutoUpdate = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "MICROPROCESSORE"
                                        .Microprocessore = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "DISPLAY"
                                        .Display = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PLC"
                                        .Plc = (strTesto.Substring(posVirg + 1).ToUpper = "YES")
                                        SavePLC = .Plc
                                    Case "MEMORY"
                                        i = 0
                                        ' For example, MEMORY=A,B,C,D fills Memoria(0..3) with A,
                                        ' B, C and D. The first comma is searched from the line
                                        ' start, which works because the key itself contains none.
                                        ' With no comma Memoria is left unchanged; with only one
                                        ' or two, a Substring length goes negative and the Catch
                                        ' reports it.
                                        posVirg1 = strTesto.IndexOf(",", i)
                                        If posVirg1 >= 0 Then
                                            .Memoria(0) = strTesto.Substring(posVirg + 1, posVirg1 - 1 - posVirg).ToUpper
                                            i = strTesto.IndexOf(",", posVirg1 + 1)
                                            .Memoria(1) = strTesto.Substring(posVirg1 + 1, i - 1 - posVirg1).ToUpper
                                            posVirg1 = strTesto.IndexOf(",", i + 1)
                                            .Memoria(2) = strTesto.Substring(i + 1, posVirg1 - 1 - i).ToUpper
                                            .Memoria(3) = strTesto.Substring(posVirg1 + 1).ToUpper
                                        End If
                                    Case "N_COLS"
                                        ' Convert.ToByte throws for text that is not a number or
                                        ' is above 255, and the Catch turns that into a failed
                                        ' load.
                                        .NumCols = Convert.ToByte(strTesto.Substring(posVirg + 1))
                                    Case "N_ROWS"
                                        .NumRows = Convert.ToByte(strTesto.Substring(posVirg + 1))
                                    Case "X_MAX"
                                        ' X_MAX=320,8 gives XMax 320 (from index 6, length 9-1-5 =
                                        ' 3) and Griglia_X 8. Without a comma, i is -1, the length
                                        ' goes negative and the load fails.
                                        i = strTesto.IndexOf(",", 0)
                                        .XMax = Convert.ToInt32(strTesto.Substring(posVirg + 1, i - 1 - posVirg))
                                        .Griglia_X = Convert.ToInt32(strTesto.Substring(i + 1))
                                    Case "Y_MAX"
                                        ' Same value,grid layout as X_MAX, filling YMax and
                                        ' Griglia_Y.
                                        i = strTesto.IndexOf(",", 0)
                                        .YMax = Convert.ToInt32(strTesto.Substring(posVirg + 1, i - 1 - posVirg))
                                        .Griglia_Y = Convert.ToInt32(strTesto.Substring(i + 1))
                                    Case "DISPLAYPOSITION"
                                        .DisplayPosition = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "LEDS"
                                        .Leds = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "DIM_LEDS"
                                        .Dim_Led = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "KEYS"
                                        strNomeTerm = strTesto.Substring(posVirg + 1).ToUpper
                                        ' The key list replaces any earlier one and is read from
                                        ' the lines that follow in the file, not from this one.
                                        .Key.Clear()
                                        Do
                                            i = 0
                                            ' The list ends at the first line without a colon.
                                            ' That line is consumed here and never reaches the
                                            ' Select Case, so a key written directly after the
                                            ' list is skipped. At end of file ReadLine returns
                                            ' Nothing and the IndexOf call throws into the Catch.
                                            strTesto = MyFile.ReadLine
                                            posVirg1 = strTesto.IndexOf(":", i)
                                            If posVirg1 >= 0 Then
                                                ' Each entry is
                                                ' Nome:Simbolico,Operando,X1,X2,Y1,Y2,X_Led,Y_Led;
                                                ' with i and posVirg2 taking turns as comma cursors.
                                                ' F1:S1,OP,10,50,20,60,0,0; gives Nome F1, Simbolico
                                                ' S1, Operando OP, X1 10, X2 50, Y1 20, Y2 60, and
                                                ' both led coordinates 0, the last one ending at the
                                                ' semicolon.
                                                .Key.Add(New ParamKey)
                                                .Key(.Key.Count - 1).Nome = strTesto.Substring(i, posVirg1 - i)
                                                posVirg2 = strTesto.IndexOf(",", i)
                                                .Key(.Key.Count - 1).Simbolico = Trim(strTesto.Substring(posVirg1 + 1, posVirg2 - posVirg1 - 1))
                                                i = strTesto.IndexOf(",", posVirg2 + 1)
                                                .Key(.Key.Count - 1).Operando = Trim(strTesto.Substring(posVirg2 + 1, i - posVirg2 - 1))
                                                posVirg2 = strTesto.IndexOf(",", i + 1)
                                                .Key(.Key.Count - 1).X1 = Convert.ToInt32(strTesto.Substring(i + 1, posVirg2 - i - 1))
                                                i = strTesto.IndexOf(",", posVirg2 + 1)
                                                .Key(.Key.Count - 1).X2 = Convert.ToInt32(strTesto.Substring(posVirg2 + 1, i - posVirg2 - 1))
                                                posVirg2 = strTesto.IndexOf(",", i + 1)
                                                .Key(.Key.Count - 1).Y1 = Convert.ToInt32(strTesto.Substring(i + 1, posVirg2 - i - 1))
                                                i = strTesto.IndexOf(",", posVirg2 + 1)
                                                .Key(.Key.Count - 1).Y2 = Convert.ToInt32(strTesto.Substring(posVirg2 + 1, i - posVirg2 - 1))
                                                posVirg2 = strTesto.IndexOf(",", i + 1)
                                                .Key(.Key.Count - 1).X_Led = Convert.ToInt32(strTesto.Substring(i + 1, posVirg2 - i - 1))
                                                i = strTesto.IndexOf(";", posVirg2 + 1)
                                                .Key(.Key.Count - 1).Y_Led = Convert.ToInt32(strTesto.Substring(posVirg2 + 1, i - posVirg2 - 1))
                                                ' Led is True only when both led coordinates are
                                                ' positive, so the example above yields False.
                                                .Key(.Key.Count - 1).Led = (.Key(.Key.Count - 1).X_Led > 0 And .Key(.Key.Count - 1).Y_Led > 0)
                                            End If
                                        Loop While (posVirg1 >= 0)
                                    Case "KEYS_MACRO"
                                        .Key_Macro = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "ELENCO_MACRO"
                                        .Elenco_Macro = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "SERIAL"
                                        .Seriali = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_0"
                                        .Protocolli(0) = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_1"
                                        .Protocolli(1) = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_2"
                                        .Protocolli(2) = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_3"
                                        .Protocolli(3) = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_4"
                                        .Protocolli(4) = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_5"
                                        .Protocolli(5) = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PROTO_CAN"
                                        .ElencoProtoCan = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "BAUD_CAN"
                                        .ElencoBaudCan = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "INPUTS"
                                        .Inputs = strTesto.Substring(posVirg + 1).ToUpper
                                        .SetFiltri.Clear()
                                        ' The number after the last underscore, N, sizes SetFiltri
                                        ' with N+1 zeros, because the For runs 0 To N inclusive. A
                                        ' value ending in _16 gives 17 entries, a value with no
                                        ' underscore leaves the list empty, and a non-numeric tail
                                        ' throws.
                                        If .Inputs.LastIndexOf("_") + 1 > 0 Then
                                            NumFiltri = Convert.ToInt32(.Inputs.Substring(.Inputs.LastIndexOf("_") + 1))
                                            For j = 0 To NumFiltri
                                                .SetFiltri.Add(0)
                                            Next
                                        End If
                                    Case "OUTPUTS"
                                        .Outputs = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "TYPE"
                                        ' TYPE=value,n puts the text before the comma into NumType
                                        ' and n into the module-level NumPID.
                                        posVirg1 = strTesto.IndexOf(",", posVirg + 1)
                                        .NumType = strTesto.Substring(posVirg + 1, posVirg1 - posVirg - 1).ToUpper
                                        NumPID = CInt(strTesto.Substring(posVirg1 + 1))
                                    Case "TIMERS"
                                        .Timers = strTesto.Substring(posVirg + 1).ToUpper
                                        .SetTimer.Clear()
                                        ' Same N+1 sizing as INPUTS, but each timer entry starts
                                        ' at 1.
                                        If .Timers.LastIndexOf("_") + 1 > 0 Then
                                            NumTimers = Convert.ToInt32(.Timers.Substring(.Timers.LastIndexOf("_") + 1))
                                            For j = 0 To NumTimers
                                                .SetTimer.Add(1)
                                            Next
                                        End If
                                    Case "COUNTERS"
                                        .Counters = strTesto.Substring(posVirg + 1).ToUpper
                                        .SetCounter.Clear()
                                        ' Same N+1 sizing, with every counter entry starting as
                                        ' True.
                                        If .Counters.LastIndexOf("_") + 1 > 0 Then
                                            NumCounters = Convert.ToInt32(.Counters.Substring(.Counters.LastIndexOf("_") + 1))
                                            For j = 0 To NumCounters
                                                .SetCounter.Add(True)
                                            Next
                                        End If
                                    Case "FLAGS"
                                        .Flags = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "DATA"
                                        .Data = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "SYS"
                                        .SysFlag = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "ENCO_INPUTS"
                                        i = strTesto.LastIndexOf(",", 0)
                                        ' The last two characters are cut off, and the very last
                                        ' one alone becomes NumENCO, so the value is expected to
                                        ' end with a comma and a single digit. ENCO_INPUTS=ABC,2
                                        ' (length 17, '=' at 11) gives EncoInputs ABC, from index
                                        ' 12 with length 17-11-3 = 3, and NumENCO 2.
                                        .EncoInputs = strTesto.Substring(posVirg + 1, strTesto.Length - posVirg - 3).ToUpper
                                        NumENCO = CInt(strTesto.Last.ToString)
                                    Case "VAR_FORM"
                                        .Var_Form = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "VAR_ATTR"
                                        .Var_Attr = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "VAR_DIM"
                                        .Var_Dim = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "PAGE_ADDR"
                                        .Page_Addr = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "TMR_ADDR"
                                        .Timer_Addr = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "CNT_ADDR"
                                        .Counter_Addr = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "EEPROM"
                                        .EEProm = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "CAN_OPEN"
                                        .CanOpen = (strTesto.Substring(posVirg + 1).ToUpper = "YES")
                                        SaveCAN = .CanOpen
                                        ' When CAN_OPEN is YES, SetFiltri is rebuilt with 1024
                                        ' zeros, replacing the size set by INPUTS. An INPUTS line
                                        ' placed after this one would resize it again, so the
                                        ' order of the two keys decides the final length.
                                        If .CanOpen Then
                                            .SetFiltri.Clear()
                                            For j = 0 To 1023
                                                .SetFiltri.Add(0)
                                            Next
                                        End If
                                    Case "LADDER_INTERPRETATO"
                                        .LadderInterpretato = (strTesto.Substring(posVirg + 1).ToUpper = "YES")
                                        ' Impostazione_Indirizzi is called at this point of the
                                        ' parse, before any key that follows in the section has
                                        ' been read into Terminale.
                                        Impostazione_Indirizzi()
                                    Case "VERSIONE_D"
                                        .Versione_D = (strTesto.Substring(posVirg + 1).ToUpper = "YES")
                                    Case "MICRO36109"
                                        .Micro36109 = (strTesto.Substring(posVirg + 1).ToUpper = "YES")
                                    Case "DISPLAYCOLORI"
                                        ' DISPLAYCOLORI=YES,16 gives DisplayColori True and
                                        ' NumColors 16. A missing comma makes the length negative
                                        ' and fails the load.
                                        i = strTesto.IndexOf(",", posVirg + 1)
                                        .DisplayColori = (strTesto.Substring(posVirg + 1, i - posVirg - 1).ToUpper = "YES")
                                        NumColors = CInt(strTesto.Substring(i + 1))
                                    Case "CHKVIEW"
                                        .SettingsView = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "NUM_EXPA"
                                        .NumExpa = Convert.ToInt32(strTesto.Substring(posVirg + 1))
                                    Case "SETTIMECICLO"
                                        ' The value,value layout gives TCiclo from the first field
                                        ' and Zoom from the second, split at the line's first
                                        ' comma.
                                        i = strTesto.IndexOf(",", 0)
                                        .TCiclo = Convert.ToInt32(strTesto.Substring(posVirg + 1, i - posVirg - 1))
                                        .Zoom = Convert.ToInt32(strTesto.Substring(i + 1))
                                    Case "FILTRIORG"
                                        .Filtri_ORG = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "TIMERORG"
                                        .Timer_ORG = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "COUNTERORG"
                                        .Counter_ORG = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "TXPAGINE"
                                        .TxPagine = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "TXPLC"
                                        .TxPlc = strTesto.Substring(posVirg + 1).ToUpper
                                    Case "AREADISPONIBILE"
                                        i8 = 0
                                        ' Eight comma-separated integers fill
                                        ' AreaDisponibile(0..7), with i8 and posVirg1 taking turns
                                        ' as comma cursors. With no comma the array is left
                                        ' unchanged.
                                        posVirg1 = strTesto.IndexOf(",", i8)
                                        If posVirg1 >= 0 Then
                                            .AreaDisponibile(0) = CInt(strTesto.Substring(posVirg + 1, posVirg1 - 1 - posVirg))
                                            i8 = strTesto.IndexOf(",", posVirg1 + 1)
                                            .AreaDisponibile(1) = CInt(strTesto.Substring(posVirg1 + 1, i8 - 1 - posVirg1))
                                            posVirg1 = strTesto.IndexOf(",", i8 + 1)
                                            .AreaDisponibile(2) = CInt(strTesto.Substring(i8 + 1, posVirg1 - 1 - i8))
                                            i8 = strTesto.IndexOf(",", posVirg1 + 1)
                                            .AreaDisponibile(3) = CInt(strTesto.Substring(posVirg1 + 1, i8 - 1 - posVirg1))
                                            posVirg1 = strTesto.IndexOf(",", i8 + 1)
                                            .AreaDisponibile(4) = CInt(strTesto.Substring(i8 + 1, posVirg1 - 1 - i8))
                                            i8 = strTesto.IndexOf(",", posVirg1 + 1)
                                            .AreaDisponibile(5) = CInt(strTesto.Substring(posVirg1 + 1, i8 - 1 - posVirg1))
                                            posVirg1 = strTesto.IndexOf(",", i8 + 1)
                                            ' The seventh field starts two characters after its
                                            ' comma, so the character directly following that
                                            ' comma is not part of the number.
                                            .AreaDisponibile(6) = CInt(strTesto.Substring(i8 + 2, posVirg1 - 2 - i8))
                                            .AreaDisponibile(7) = CInt(strTesto.Substring(posVirg1 + 1))
                                        End If
                                    Case "OPZIONI"
                                        ' Twenty fields fill Opzioni(0..19) through CBool, which
                                        ' accepts True and False text. The twentieth field must
                                        ' also be followed by a comma, so the line needs at least
                                        ' 20 commas, and anything after the twentieth comma is
                                        ' ignored.
                                        j1 = strTesto.IndexOf(",", 0)
                                        i6 = 0
                                        If j1 >= 0 Then
                                            .Opzioni(0) = CBool(strTesto.Substring(posVirg + 1, j1 - 1 - posVirg))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(1) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(2) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(3) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(4) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(5) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(6) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(7) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(8) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(9) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(10) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(11) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(12) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(13) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(14) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(15) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(16) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(17) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                            j1 = strTesto.IndexOf(",", i6 + 1)
                                            .Opzioni(18) = CBool(strTesto.Substring(i6 + 1, j1 - 1 - i6))
                                            i6 = strTesto.IndexOf(",", j1 + 1)
                                            .Opzioni(19) = CBool(strTesto.Substring(j1 + 1, i6 - 1 - j1))
                                        End If
                                        ' These two setup routines run after the options are
                                        ' parsed whenever an OPZIONI line is met, even one without
                                        ' commas whose flags were left unchanged.
                                        InizializzaOperandi()
                                        Funzioni_Grafiche.RiempiLarghezzaChar()
                                    Case "PASSWORD"
                                        ' PASSWORD is the last key read, because it sets state 2
                                        ' and stops the loop; keys after it in the section are
                                        ' ignored. LeggiFunzioniLadder runs only when
                                        ' Terminale.Plc is True, whether from a PLC key earlier in
                                        ' this section or left from a previous load.
                                        .Password = strTesto.Substring(posVirg + 1).ToUpper
                                        NOMI_KEY_TOUCH_FISSI = False
                                        If Terminale.Plc Then LeggiFunzioniLadder()
                                        FlgTrovatoTerm = 2
                                End Select
                            End With
                        Else
                            ' The section ends here without reading PASSWORD, yet the load is
                            ' still reported as found.
                            FlgTrovatoTerm = 2
                        End If
                    End If
                End If
            Loop
            If Not FlgLeggiConfig Then
                ' Only the listing pass refills cmbProgrammazione, always with two entries and the
                ' first one selected. Load mode later reads that choice through SelectedIndex = 0.
                If frmNuovo.cmbTerminali.Items.Count > 0 Then frmNuovo.cmbTerminali.SelectedIndex = 0
                frmNuovo.cmbProgrammazione.Items.Clear()
                frmNuovo.cmbProgrammazione.Items.Add(ResourcesLang(104))
                frmNuovo.cmbProgrammazione.Items.Add(ResourcesLang(70))
                frmNuovo.cmbProgrammazione.SelectedIndex = 0
            End If
            ' The reader is closed on this path and in the Catch, so it is released whether the
            ' scan ends normally or by an exception.
            MyFile.Close()
            Return (FlgTrovatoTerm >= 2)
        Catch ex As Exception
            ' Any parsing error lands here: a bad number, a negative Substring length or Nothing
            ' at end of file. Values already copied into Terminale before the failure stay in
            ' place.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            MyFile.Close()
            FlgOK = False
            Return False
        End Try
    End Function

End Module
