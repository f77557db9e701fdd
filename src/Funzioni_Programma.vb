' Opens a project file chosen by the caller or from an open-file dialog, then reads it twice. The
' first pass checks the header line, optionally makes a backup, and hands only the terminal line
' to the parser so an unknown terminal can stop the open early. The second pass resets the program
' structures and streams every line to ApriFileFlash or ApriFileLogicPaint. After that the loaded
' data is normalised (ladder functions, graphic object types, fixed alarms, key codes, channel
' tables). Option Compare Text makes every = string test here case-insensitive, including the
' header and key matches.
Option Compare Text

Imports System.IO

Partial Module Funzioni_Programma


   Dim ArrayVarFound(0) As Integer
   ''' <summary>
   ''' The Tmp fields and the other module-level fields below are shared state for the line parsers,
   ''' which are called once per line and keep values between calls.
   ''' </summary>
   Dim TmpElencoOp As List(Of StrutturaOperandi)
   Dim TmpIdOp As Dictionary(Of String, Integer)
   Dim TmpCom As String
   Dim TmpIndPlc As String
   Dim TmpNomeVar As String
   Dim TmpInizio As String
   Dim TmpTerminal As String
   Dim TmpTitolo As String
   Dim TmpCommento As String
   Dim TmpCommLinee As String
   Dim TmpGrandezza As String
   Dim TmpBOX As Boolean
   Dim TmpLAMPEGGIO As Boolean
   Dim TmpCOLORI As Boolean
   Dim FlgTmpMask As Boolean
   Dim InizioVariabile As String
   Dim SaveGrandezza As String
   Dim TmpId As Integer
   Dim TmpX As Integer
   Dim TmpY As Integer
   Dim SavePosNet As Integer
   Dim Sezione As String
   Dim SaveVar As StrutturaVariabile
   Dim NumSez As Integer
   Dim Id As Integer
   Dim SaveIdVar As Integer
   Dim Modem0 As String
   Dim TipoModem As String
   ''' <summary>
   ''' Reset before the first pass. Any nonzero value after the terminal line has been parsed aborts
   ''' the open; only the value 1 shows a message.
   ''' </summary>
   Dim FlgTerm_NOT_Found As Byte
   Dim FlgVarOK As Boolean
   Dim IdVarTot As Integer
   Dim IdVarPag As Integer
   '*****************************************************************************************
   Public Sub ApriProgettoEsistente(ByVal ParamFileName As String, ByVal FlgUndo As Boolean)
      '*****************************************************************************************

      Dim DLG As New OpenFileDialog
      Dim Testo As String = String.Empty
      Dim TestoFile As String = String.Empty
      ' True when the first line is neither "LogicPaint" nor "DLC_SUITE". That header then selects
      ' ApriFileFlash and ANSI decoding for every line.
      Dim ProgettoDLC As Boolean
      Dim Prima As Boolean
      Dim Tr As StreamReader = Nothing

      Modem0 = String.Empty
      TipoModem = String.Empty
      Variabili_Costanti.FaseApriFile = 0

      DLG.Title = ResourcesLang(1)
      DLG.InitialDirectory = My.Settings.DirectoryApri
      ' FilterIndex is 1-based, so each branch preselects its last, combined filter.
      If VERSIONE_PROGRAMMA = 1 Then
         DLG.Filter = "File " & My.Application.Info.Title & " (*.hsd)|*.hsd|" & ResourcesLang(768) & " (*.hsd; *.lpr)|*.hsd; *.lpr"
         DLG.FilterIndex = 2
      Else
         DLG.Filter = "File Standard KERNEL (*.ker)|*.ker|LogicPaint KERNEL (*.lpk)|*.lpk|" & ResourcesLang(768) & " KERNEL (*.ker; *.lpk)|*.ker; *.lpk"
         DLG.FilterIndex = 3
      End If

      DLG.RestoreDirectory = False

      ' A non-empty ParamFileName skips the dialog. Cancelling the dialog leaves before the Try,
      ' so the lamp timer and title are not touched.
      If ParamFileName = String.Empty AndAlso DLG.ShowDialog <> DialogResult.OK Then Exit Sub

      Try
         FlgEnaTimerLamp = False
         ' On undo the current name is kept in TestoFile and written back at the end. Estensione
         ' keeps the previous name so the early exits can restore it.
         If FlgUndo Then TestoFile = FileName
         Dim Estensione As String = FileName

         FileName = If(ParamFileName <> String.Empty, ParamFileName, DLG.FileName)

         If Not System.IO.File.Exists(FileName) Then
            MessageBox.Show(ResourcesLang(454) & " : " & FileName, ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileName = Estensione
            Exit Sub
         End If

        
         MDIMain.SpegniDebugger(False)

         'Controllo se il Programma è un DLC o un LogicPaint
         Tr = New StreamReader(FileName, Text.Encoding.Default)
         FlgTerm_NOT_Found = 0
         TmpTerminal = String.Empty
         If Terminale Is Nothing Then Terminale = New StrutturaTerminale
         Dim ApriFileTrovato As Boolean = False

         Prima = True
         Do While Tr.EndOfStream = False
            Testo = Tr.ReadLine()
            If Prima Then
               ProgettoDLC = Testo <> "LogicPaint" And Testo <> "DLC_SUITE"
               If ProgettoDLC Then
                  ' Answering Yes writes BackUP_<name> next to the file, replacing any older one.
                  ' Answering No fills a rotating slot in Resources: a counter at 8 writes 008 and
                  ' becomes 9, and the next open resets it to 0, writes 000 and becomes 1, so
                  ' slots 000–008 cycle.
                  If MessageBox.Show(ResourcesLang(1105) & " : " & vbCrLf & FileName & vbCrLf & vbCrLf & ResourcesLang(1106) & vbCrLf & vbCrLf & ResourcesLang(1107), ResourcesLang(1104), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                     Dim DirectoryPrj As String = Path.GetDirectoryName(FileName)
                     Dim NomeFile As String = Path.GetFileName(FileName)
                     File.Copy(FileName, DirectoryPrj & "\BackUP_" & NomeFile, True)
                     MessageBox.Show(ResourcesLang(353) & vbCrLf & ResourcesLang(1108) & " : " & DirectoryPrj & "\BackUP_" & NomeFile, ResourcesLang(1105), MessageBoxButtons.OK, MessageBoxIcon.Information)
                  Else
                     If IdBackUpFileFlash >= 9 Then IdBackUpFileFlash = 0
                     File.Copy(FileName, WorkDirectory & "\Resources\BackUPFileFlash_" & IdBackUpFileFlash.ToString.PadLeft(3, "0"c) & ".ker", True)
                     If IdBackUpFileFlash >= 9 Then IdBackUpFileFlash = 0 Else IdBackUpFileFlash += 1
                  End If
               End If
               Prima = False
            End If

            ' IdSeparatore > 0 rejects lines with no "=" and lines with an empty key.
            Dim IdSeparatore As Integer = Testo.IndexOf("=")
            If ProgettoDLC AndAlso IdSeparatore > 0 AndAlso Testo.Substring(0, IdSeparatore) = "Modello" Then
               TmpTerminal = Testo.Substring(IdSeparatore + 1)
               ' The flash parser gets section "Generale" for this early call, because no section
               ' header has been read yet.
               Sezione = "Generale"
               ApriFileFlash(Testo)
               ApriFileTrovato = True
            ElseIf (Not ProgettoDLC) AndAlso IdSeparatore > 0 AndAlso Testo.Substring(0, IdSeparatore) = "Term_Nome" Then
               TmpTerminal = Testo.Substring(IdSeparatore + 1)
               ApriFileLogicPaint(Testo)
               ApriFileTrovato = True
            End If
            If ApriFileTrovato Then
               If FlgTerm_NOT_Found > 0 Then
                  If FlgTerm_NOT_Found = 1 Then MessageBox.Show(TmpTerminal & " : " & ResourcesLang(484), TmpTerminal & " : " & ResourcesLang(441), MessageBoxButtons.OK, MessageBoxIcon.Error)
                  Tr.Close()
                  FileName = Estensione
                  MDIMain.Text = My.Application.Info.Title & If(FileName = String.Empty, String.Empty, " : " & FileName)
                  FlgOK = False
                  Exit Sub
               End If
               ' The first pass stops at the first terminal line; the rest of the file is left for
               ' the second pass.
               Exit Do
            End If
         Loop

         Tr.Close()
         ' A file with no terminal line fails here. The Catch then clears FileName instead of
         ' restoring the previous name.
         If Not ApriFileTrovato Then Throw New Exception(ResourcesLang(1105) & " : " & FileName)

         frmWait.lblMessaggio.Text = ResourcesLang(865)
         frmWait.Show()

         Prima = True

         ' An undo reload leaves the remembered folders and the recent-files list alone. A normal
         ' open sets both the open and the save folder to the file's folder.
         If Not FlgUndo Then
            My.Settings.DirectoryApri = Path.GetDirectoryName(If(ParamFileName <> String.Empty, ParamFileName, DLG.FileName))
            My.Settings.DirectorySalva = Path.GetDirectoryName(If(ParamFileName <> String.Empty, ParamFileName, DLG.FileName))
            My.Settings.Save()
         End If

         ' The structures are rebuilt and cleared before the second pass, so the parsers fill
         ' empty tables.
         MDIMain.InizializzazioneStrutture()

         MDIMain.PuliziaStrutture()
         MDIMain.Refresh()
         If Not FlgUndo Then MDIMain.AggiornaFileRecenti(FileName)

         ' The first pass always read with the default ANSI encoding; that is enough for the ASCII
         ' header and key. The full read decodes LogicPaint files as UTF-8.
         Tr = New StreamReader(FileName, If(ProgettoDLC, System.Text.Encoding.Default, System.Text.Encoding.UTF8))
         ' Reset again because the first pass may have advanced the parse phase.
         FaseApriFile = 0
         Do While Tr.EndOfStream = False
            Testo = Tr.ReadLine()
            If Prima Then
               ProgettoDLC = Testo <> "LogicPaint" And Testo <> "DLC_SUITE"
               Prima = False
            End If

            If ProgettoDLC Then
               ApriFileFlash(Testo)
            Else
               ApriFileLogicPaint(Testo)
            End If
         Loop
         ' Ladder corrections run only for terminals with a PLC and programming enabled. For
         ' LogicPaint files each network is corrected as a whole, then every cell with Strumento 6
         ' in its row-major grid, Componenti(Y)(X), is corrected.
         If Terminale.Plc AndAlso Terminale.Programmazione Then
            If ProgettoDLC Then
               ControllaNetworkProgetto()
            Else
               For Net As Integer = 0 To Network.Count - 1
                  CorreggiFunzioniLadderH(Net)
                  Dim DimX As Integer = Network(Net).Dimensione_X
                  Dim DimY As Integer = Network(Net).Dimensione_Y

                  For Y As Integer = 0 To DimY - 1
                     For X As Integer = 0 To DimX - 1
                        If Network(Net).Componenti(Y)(X).Strumento = 6 Then CorreggiFunzioni(Net, Y, X)
                     Next
                  Next
               Next
            End If
         End If
         frmWait.Close()
         If Terminale.Display.ToUpper = "GRAPHIC" Then ControllaPresenzaImmaginiOBJ()
         If ProgettoDLC Then PuliziaVariabili()
         ' Flash graphic objects of Tipo 11 are retyped from their variable's TipoVar, looked up
         ' after PuliziaVariabili. For example, "H_ISTO" gives 14 and "TACHI" gives 18; any other
         ' TipoVar stays 11.
         If ProgettoDLC And Terminale.Display.ToUpper = "GRAPHIC" Then
            For Pag As Integer = 0 To PaginaGraph.Count - 1
               For Ogg As Integer = 0 To PaginaGraph(Pag).Oggetto.Count - 1
                  If PaginaGraph(Pag).Oggetto(Ogg).Tipo = 11 Then
                     Dim TipoVar As String = ElencoVariabili(PaginaGraph(Pag).Oggetto(Ogg).IdVar).TipoVar
                     If TipoVar = "H_ISTO" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 14
                     ElseIf TipoVar = "V_ISTO" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 15
                     ElseIf TipoVar = "GRAPH" OrElse TipoVar = "GRAPH_XY" OrElse TipoVar = "GRAPH_GAUSS" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 16
                     ElseIf TipoVar = "OBJ" OrElse TipoVar = "BIT_OBJ" OrElse TipoVar = "ANI_OBJ" OrElse TipoVar = "MOVING_OBJ" OrElse TipoVar = "ROTATING_OBJ" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 13
                     ElseIf TipoVar = "TACHI" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 18
                     ElseIf TipoVar = "SLIDE" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 19
                     ElseIf TipoVar = "QUADRANT" Then
                        PaginaGraph(Pag).Oggetto(Ogg).Tipo = 21
                     End If
                  End If
               Next
            Next
         End If

         Tr.Close()

         If FlgUndo Then FileName = TestoFile

         MDIMain.Text = My.Application.Info.Title & If(FileName = String.Empty, String.Empty, " : " & FileName)

         If Not FlgUndo Then

            ' With option 13, Plc and CanOpen take the saved values only when the terminal is not
            ' in ModePLCTerm; otherwise both become False.
            If Terminale.Opzioni(13) Then
               Terminale.Plc = Not Terminale.ModePLCTerm AndAlso SavePLC
               Terminale.CanOpen = Not Terminale.ModePLCTerm AndAlso SaveCAN
            End If

            ' SISTEMAZIONE ALLARMI FISSI
            If Terminale.Plc AndAlso Not Terminale.LadderInterpretato Then
               ' The loop starts at the current alarm count, so alarms 0 to 3 always exist
               ' afterwards. With 4 or more alarms nothing runs.
               For Fx As Integer = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count) To 3
                  AggiungiAllarme(Fx)
                  If Terminale.Display.ToUpper = "TEXT" Then
                     For L As Integer = 0 To Lingue.Count - 1
                        ' Each text is two display rows long. With 20 columns: 7 stars + 13 spaces
                        ' + "Fixed Alarm " + "1" + 7 spaces = 40. With 12 columns: 7 + 5 + "Fix
                        ' Alr" + "1" + 4 = 24.
                        AllarmeText(Fx).Testo.Item(L) = "***/***" & StrDup(Terminale.NumCols - 7, " "c) &
                                                        If(Terminale.NumCols < 16, "Fix Alr", "Fixed Alarm ") & Fx.ToString & StrDup(Terminale.NumCols - If(Terminale.NumCols < 16, 8, 13), " "c)
                     Next
                     AllarmeText(Fx).NomeAllarme = "Fixed Alarm " & Fx.ToString & "  "
                  Else
                     AllarmeGraph(Fx).NomeAllarme = "Fixed Alarm " & Fx.ToString & "  "
                  End If
               Next
            End If

            ' Only on 65536-colour terminals, each Tipo 17 object whose Code is still 0 gets the
            ' first free key code.
            If NumColors = 65536 Then
               For Pag As Integer = 0 To PaginaGraph.Count - 1
                  For Ogg As Integer = 0 To PaginaGraph(Pag).Oggetto.Count - 1
                     If PaginaGraph(Pag).Oggetto(Ogg).Tipo = 17 AndAlso PaginaGraph(Pag).Oggetto(Ogg).Code = 0 Then
                        PaginaGraph(Pag).Oggetto(Ogg).Code = CercaPrimoKEYCODE_Disponibile(Pag, Ogg)
                     End If
                  Next
               Next
            End If

            NomeElencoVarDebug = Path.GetFileName(FileName)
            ' A channel table is rebuilt only when its count differs from the configured number.
            If NumENCO <> Encoders.Count Then InizializzaCanaliENCO()
            If NumPID <> CanaliPID.Count Then InizializzaCanaliPID()
            If NumWeekProgs <> WeekProgs.Count Then InizializzaProgrammiSettimanali()
            If NumLogs <> Logs.Count Then InizializzaLog()

         End If

         ImpostaInterfacciaDLC(FlgUndo)
         ' Undo history starts fresh only on a real open, so an undo reload keeps the existing
         ' history.
         If Not FlgUndo Then InizializzaUndo()

         FlgEditPrj = False
         FlgOK = True

      Catch ex As Exception
         ' Any failure clears FileName, so the title shows only the application name, and FlgOK
         ' reports the failure.
         If Tr IsNot Nothing Then Tr.Close()
         FileName = String.Empty
         NomeElencoVarDebug = String.Empty
         frmWait.Close()
         MDIMain.Text = My.Application.Info.Title & If(FileName = String.Empty, String.Empty, " : " & FileName)
         FlgOK = False
         MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
      Finally
         ' Runs on every path inside the Try, including the early exits for a missing file or an
         ' unknown terminal.
         FlgEnaTimerLamp = True
         MDIMain.AggiornaTestiGroupCasellaStrumenti()
      End Try

   End Sub

End Module
