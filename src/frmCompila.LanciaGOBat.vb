' Writes and runs a batch script that drives external assembler, linker, PLC compiler and merge
' tools to build S-record images inside the project directory held in NomeFile. LanciaGO_Bat
' checks that the directory exists and deletes outputs from earlier builds. It copies pages.s20
' from the work directory and may write a stub simul.asm. It then writes go.bat, picking the tool
' sequence from the terminal's processor, model name, settings and option flags. Before running
' the script it makes sure plc.plc is in place and, outside PLCTerm mode, checks that it contains
' END and INITIALIZE. Failures are reported through the shared MsgCompila, TitCompila, FlgOK and
' FlgCloseComp (or FlgClose) fields and a False return, not through exceptions.
Option Compare Text
Option Explicit On
Option Strict On

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Prepara il file GO.BAT che richiama il compilatore
    ''' </summary>
    ''' <returns>LanciaGO_Bat e' TRUE se file secondario creato correttamente e compilazione OK altrimenti ritorna FALSE</returns>
    Public Function LanciaGO_Bat() As Boolean
        ' FileWriter is a shared field, so it is cleared first: the Finally block then closes only
        ' a writer opened during this call.
        FileWriter = Nothing

        Dim NomeFileAsm As String = String.Empty
        Dim FileStreamAsm As IO.FileStream

        ' Fs is reused for every zero-length file creation below, and each stream is closed at
        ' once so that the later Copy or StreamWriter can open the same path.
        Dim Fs As IO.FileStream

        ' Each failure path below sets the message and title, clears FlgOK and returns False; any
        ' exception is caught at the end and reported the same way.
        Try
            ' il file SA' esiste solo se è un PLC
            If NomeFile = String.Empty Or IO.Directory.Exists(NomeFile) = False Then
                ' Er01 covers both an empty NomeFile and a path that is not an existing directory.
                MsgCompila = ResourcesLang(483) + " Er01: " + NomeFile
                TitCompila = ResourcesLang(427)
                FlgOK = False
                FlgCloseComp = True
                Return False
                Exit Function
            End If

            ' cancella prima file se presente
            If IO.File.Exists(NomeFile + "\plc.plc") Then
                ' Outputs from an earlier build are removed so a stale plc.s20 or user.s20 cannot
                ' pass for this run's result; because plc.plc is deleted here, the plc.plc checks
                ' further down always start from a missing file.
                IO.File.Delete(NomeFile + "\plc.plc")
            End If
            If IO.File.Exists(NomeFile + "\pages.s20") Then
                IO.File.Delete(NomeFile + "\pages.s20")
            End If

            If IO.File.Exists(NomeFile + "\user.s20") Then
                IO.File.Delete(NomeFile + "\user.s20")
            End If
            If IO.File.Exists(NomeFile + "\tmp.s20") Then
                IO.File.Delete(NomeFile + "\tmp.s20")
            End If
            If IO.File.Exists(NomeFile + "\plc.s20") Then
                IO.File.Delete(NomeFile + "\plc.s20")
            End If

            ' se file non prensente lo crea vuoto   
            If IO.File.Exists(Variabili_Costanti.WorkDirectory + "\pages.s20") = False Then
                ' An empty pages.s20 is created in the work directory when it is absent, so the
                ' Copy on the next step never fails for a missing source.
                Fs = IO.File.Create(Variabili_Costanti.WorkDirectory + "\pages.s20")
                Fs.Close()
            End If

            ' The overwrite flag is True, so the copy succeeds even if a pages.s20 reappeared in
            ' the project directory after the delete above.
            IO.File.Copy(Variabili_Costanti.WorkDirectory + "\pages.s20", NomeFile + "\pages.s20", True)

            ' The first character of NomeFile is taken as a drive letter and made current, because
            ' the cd written into go.bat changes the directory but not the drive. The script's ..\
            ' tool paths and the \bin\m91 paths both depend on that drive.
            ChDrive(NomeFile.Substring(0, 1))

            ' crea nuovo file simul.asm per il simulatore
            If Not (Not Variabili_Costanti.Terminale.Microprocessore.Contains("ARM") AndAlso
                    Not Variabili_Costanti.Terminale.CanOpen OrElse
                    FlgSimulatore) Then
                ' This block is reached only when the processor is ARM or the terminal is CanOpen,
                ' and FlgSimulatore is False. Those are the two go.bat branches that merge
                ' simul.asm into plc.asm, so they always find the file. When FlgSimulatore is
                ' True, any existing simul.asm is left untouched.
                If IO.File.Exists(NomeFile + "\simul.asm") Then
                    IO.File.Delete(NomeFile + "\simul.asm")
                End If
                ' After the delete above this test is always true, so simul.asm is recreated on
                ' every pass through this block.
                If IO.File.Exists(NomeFile + "\simul.asm") = False Then
                    Fs = IO.File.Create(NomeFile + "\simul.asm")
                    Fs.Close()

                    FileWriter = New IO.StreamWriter(NomeFile + "\simul.asm")
                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine(";")
                    FileWriter.WriteLine(";;;;;;  simulator  ;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
                    FileWriter.WriteLine(";                                                                        ;")
                    FileWriter.WriteLine(";           S I M U L A T O R                                            ;")
                    FileWriter.WriteLine(";                                                                        ;")
                    FileWriter.WriteLine(";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
                    FileWriter.WriteLine(";")
                    ' SIMUL_CFG declares 10 inputs and 10 steps with all input masks zero. The
                    ' loop below writes exactly 10 SIMULATION rows to match the step count.
                    FileWriter.WriteLine("       .GLOBAL SIMUL_CFG")
                    FileWriter.WriteLine("SIMUL_CFG:")
                    FileWriter.WriteLine("       .word   10                              ; number of inputs")
                    FileWriter.WriteLine("       .word   10                              ; number of step")
                    FileWriter.WriteLine("       .byte   0b00000000,0b00000000           ; 000..015 inputs mask")
                    FileWriter.WriteLine("       .byte   0b00000000,0b00000000           ; 016..031 inputs mask")
                    FileWriter.WriteLine("       .byte   0b00000000,0b00000000           ; 032..047 inputs mask")
                    FileWriter.WriteLine("       .byte   0b00000000,0b00000000           ; 048..063 inputs mask")

                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine("       .GLOBAL SIMULATION")
                    FileWriter.WriteLine("SIMULATION:")
                    FileWriter.WriteLine(";               fedcba98   76543210")

                    ' Each row holds two zero bytes, high bits fedcba98 then low bits 76543210 as
                    ' in the header. The step index is padded to three characters, so I = 7 gives
                    ' the label "  7".
                    For I As Integer = 0 To 9
                        FileWriter.WriteLine("       .byte" + vbTab + "0b00000000,0b00000000           ;   " + I.ToString.PadLeft(3, " "c))
                    Next

                    ' For KS_556 with the CompilazioneKS556 setting, the _SIGN word (31415) and
                    ' the 16 zero bytes are left out. The same condition also drops the s20check
                    ' steps in go.bat.
                    If Not (Variabili_Costanti.Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556) Then
                        FileWriter.WriteLine(String.Empty)
                        FileWriter.WriteLine("       .align   2")
                        FileWriter.WriteLine("_SIGN: .word    31415")
                        FileWriter.WriteLine(String.Empty)
                        FileWriter.WriteLine("       .byte" + vbTab + "0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00")
                        FileWriter.WriteLine("       .byte" + vbTab + "0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00")
                    End If

                    FileWriter.WriteLine(String.Empty)
                    FileWriter.WriteLine("       .end")
                    FileWriter.WriteLine(String.Empty)

                    FileWriter.Close()
                End If
            End If

            ' crea nuovo file GO.BAT
            If IO.File.Exists(NomeFile + "\go.bat") = False Then
                Fs = IO.File.Create(NomeFile + "\go.bat")
                Fs.Close()
            End If
            FileWriter = New IO.StreamWriter(NomeFile + "\go.bat")

            ' The script first enters the project directory and deletes old *.err files. Every ..\
            ' tool is therefore looked up in the directory that holds the project folder.
            FileWriter.WriteLine("cd " + NomeFile)
            FileWriter.WriteLine("del *.err")

            'se ARM
            If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM") Then
                'se modalità grafica
                If NumColors = 65536 Then
                    FileWriter.WriteLine("..\h8300-as fonts.asm -o fonts.obj")
                    FileWriter.WriteLine("..\h8300-ld fonts.obj -o fonts.s20 -T fonts.lnk --oformat srec --relax -Map fonts.map")
                    FileWriter.WriteLine("..\s20check fonts.s20")
                    ' "if errorlevel 1 pause" only halts the console for the user when the
                    ' previous tool fails; the script then carries on with the remaining steps.
                    FileWriter.WriteLine("if errorlevel 1 pause")
                End If
                FileWriter.WriteLine("..\h8300-as pages.asm -o pages.obj")
                FileWriter.WriteLine("..\h8300-ld pages.obj -o pages.s20 -T pages.lnk --oformat srec --relax -Map pages.map")
                If Not (Variabili_Costanti.Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556) Then
                    FileWriter.WriteLine("..\s20check pages.s20")
                End If
                FileWriter.WriteLine("if errorlevel 1 pause")
                ' The PLC compiler call depends on the model: KS_552 uses 0x1000, KS_556 with the
                ' setting uses plc_comp_ks556 at 0x2000, and every other ARM terminal uses 0x3000.
                If Variabili_Costanti.Terminale.KS_552 Then
                    FileWriter.WriteLine("..\plc_comp plc.plc 0x1000 0 LITTLE noend")
                Else
                    If Variabili_Costanti.Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556 Then
                        FileWriter.WriteLine("..\plc_comp_ks556 plc.plc 0x2000 0 LITTLE noend")
                    Else
                        FileWriter.WriteLine("..\plc_comp plc.plc 0x3000 0 LITTLE noend")
                    End If
                End If
                FileWriter.WriteLine("if errorlevel 1 pause")
                ' setup.asm is put in front of plc.asm and then simul.asm is appended, each time
                ' through tmp.asm copied back over plc.asm. Both merges must run before plc.asm is
                ' assembled.
                FileWriter.WriteLine("..\file_mrg setup.asm plc.asm tmp.asm")
                FileWriter.WriteLine("copy tmp.asm plc.asm")
                'se simulazione aggiunge il file
                FileWriter.WriteLine("..\file_mrg plc.asm simul.asm tmp.asm")
                FileWriter.WriteLine("copy tmp.asm plc.asm")
                FileWriter.WriteLine("del tmp.asm")
                FileWriter.WriteLine("..\h8300-as plc.asm -o plc.obj")
                FileWriter.WriteLine("..\h8300-ld plc.obj -o plc.s20 -T plc.lnk --oformat srec --relax -Map plc.map")
                If Not (Variabili_Costanti.Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556) Then
                    FileWriter.WriteLine("..\s20check plc.s20")
                End If
                FileWriter.WriteLine("if errorlevel 1 pause")
                'per i KS556 code quasi esteso
                If Variabili_Costanti.Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556 Then
                    ' For KS_556 with the setting, the linked plc.s20 is rewritten by S20parse
                    ' with argument 32, reading from a copy because input and output cannot be the
                    ' same file.
                    FileWriter.WriteLine("copy plc.s20 tmp_plc.s20")
                    FileWriter.WriteLine("..\S20parse tmp_plc.s20 plc.s20 32")
                End If
                ' In 65536-colour mode both plc.s20 and fonts.s20 are passed through S20parse with
                ' argument 32 the same way, keeping the originals in tmp_ files until cleanup.
                If NumColors = 65536 Then
                    FileWriter.WriteLine("copy plc.s20 tmp_plc.s20")
                    FileWriter.WriteLine("copy fonts.s20 tmp_fonts.s20")
                    FileWriter.WriteLine("..\S20parse tmp_plc.s20 plc.s20 32")
                    FileWriter.WriteLine("..\S20parse tmp_fonts.s20 fonts.s20 32")
                End If
                'se NON flag Invert allora simula PLC.S20 + PAGES.S20 altrimenti PAGES.S20 + PLC.S20
                If Terminale.FlgInvPagPlc Or NumColors = 65536 Then
                    FileWriter.WriteLine("..\file_mrg plc.s20 pages.s20 tmp.s20")
                Else
                    FileWriter.WriteLine("..\file_mrg pages.s20 plc.s20 tmp.s20")
                End If
                If NumColors = 65536 Then
                    FileWriter.WriteLine("del usb_tmp.s20")
                    ' user_usb.s20 is tmp.s20 plus the fonts image, while user.s20 below gets
                    ' tmp.s20 without fonts.
                    FileWriter.WriteLine("..\file_mrg tmp.s20 fonts.s20 user_usb.s20")
                End If
                FileWriter.WriteLine("copy tmp.s20 user.s20")
                If Variabili_Costanti.Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556 Then
                    FileWriter.WriteLine("del tmp_plc.s20")
                End If
                If NumColors = 65536 Then
                    FileWriter.WriteLine("del tmp_plc.s20")
                    FileWriter.WriteLine("del tmp_fonts.s20")
                End If
                FileWriter.WriteLine("del tmp.s20")
            Else
                'se NON ARM
                If Variabili_Costanti.Terminale.Versione_D Then
                    FileWriter.WriteLine("..\h8300-as pages.asm -o pages.obj")
                    FileWriter.WriteLine("..\h8300-ld pages.obj -o pages.s20 -T pages.lnk --oformat srec --relax -Map pages.map")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\plc_comp_d plc.plc")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\file_mrg setup.asm plc.asm tmp.asm")
                    FileWriter.WriteLine("copy tmp.asm plc.asm")
                    FileWriter.WriteLine("del tmp.asm")
                    FileWriter.WriteLine("..\h8300-as plc.asm -o plc.obj")
                    FileWriter.WriteLine("..\h8300-ld plc.obj -o plc.s20 -T user.lnk --oformat srec --relax -Map plc.map")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("copy plc.s20 user.s20")
                ElseIf Variabili_Costanti.Terminale.CanOpen Then
                    FileWriter.WriteLine("..\h8300-as pages.asm -o pages.obj")
                    FileWriter.WriteLine("..\h8300-ld pages.obj -o pages.s20 -T pages.lnk --oformat srec --relax -Map pages.map")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    ' The ARM branch's FlgInvPagPlc rule holds here too: PLC first only when the
                    ' flag is set.
                    FileWriter.WriteLine("..\plc_comp plc.plc 0x2000 0 noend")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\file_mrg setup.asm plc.asm tmp.asm")
                    FileWriter.WriteLine("copy tmp.asm plc.asm")
                    'se simulazione aggiunge il file
                    FileWriter.WriteLine("..\file_mrg plc.asm simul.asm tmp.asm")
                    FileWriter.WriteLine("copy tmp.asm plc.asm")
                    FileWriter.WriteLine("del tmp.asm")
                    FileWriter.WriteLine("..\h8300-as plc.asm -o plc.obj")
                    FileWriter.WriteLine("..\h8300-ld plc.obj -o plc.s20 -T plc.lnk --oformat srec --relax -Map plc.map")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    'alla fine una copia usualmente tutto lo spazio disponibile libero
                    'se NON flag Invert allora simula PAGES.S20 + PLC.S20 altrimenti PLC.S20 + PAGES.S20
                    If Not Variabili_Costanti.Terminale.FlgInvPagPlc Then
                        FileWriter.WriteLine("..\file_mrg pages.s20 plc.s20 tmp.s20")
                    Else
                        FileWriter.WriteLine("..\file_mrg plc.s20 pages.s20 tmp.s20")
                    End If
                    FileWriter.WriteLine("copy tmp.s20 pages.s20")
                    FileWriter.WriteLine("copy tmp.s20 user.s20")
                    FileWriter.WriteLine("del tmp.s20")
                ElseIf Variabili_Costanti.Terminale.Micro36109 Then
                    'se micro 36109
                    FileWriter.WriteLine("..\h8300-as pages.asm -o pages.obj")
                    FileWriter.WriteLine("..\h8300-ld pages.obj -o pages.s20 -T pages.lnk --oformat srec --relax -Map pages.map")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\plc_comp_d plc.plc")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\file_mrg setup.asm plc.asm tmp.asm")
                    FileWriter.WriteLine("copy tmp.asm plc.asm")
                    FileWriter.WriteLine("del Tmp.asm")
                    FileWriter.WriteLine("..\h8300-as plc.asm -o plc.obj")
                    FileWriter.WriteLine("..\h8300-ld plc.obj -o plc.s20 -T plc.lnk --oformat srec --relax -Map plc.map")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\file_mrg pages.s20 plc.s20 tmp.s20")
                    FileWriter.WriteLine("copy tmp.s20 pages.s20")
                    FileWriter.WriteLine("copy tmp.s20 user.s20")
                    FileWriter.WriteLine("del Tmp.s20")
                ElseIf Variabili_Costanti.Terminale.Opzioni(1) Then
                    'se opzione 1
                    FileWriter.WriteLine("..\plc_h8s plc.plc")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\h8300-as plc.asm -o plc.obj")
                    FileWriter.WriteLine("..\h8300-ld plc.obj -o plc.s20 -T plc.lnk  --oformat srec --relax")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    'alla fine una copia usualmente tutto lo spazio disponibile libero
                    If Not Variabili_Costanti.Terminale.Opzioni(6) Then
                        ' user_end.s20 is appended to the PLC image unless option 6 is set.
                        FileWriter.WriteLine("..\file_mrg plc.s20 user_end.s20 tmp.s20")
                        FileWriter.WriteLine("copy tmp.s20 plc.s20")
                    End If
                    ' dlc_vers.s20 is placed in front of pages.s20 using file_mrg_std instead of
                    ' file_mrg.
                    FileWriter.WriteLine("..\file_mrg_std dlc_vers.s20 pages.s20 tmp.s20")
                    FileWriter.WriteLine("copy tmp.s20 pages.s20")
                ElseIf Variabili_Costanti.Terminale.Opzioni(2) Then
                    'se NO opzione 1 e flag 408
                    FileWriter.WriteLine("set fetool=\bin\m91")
                    FileWriter.WriteLine("set inc911=\bin\m91\lib\911\include")
                    FileWriter.WriteLine("set lib911=\bin\m91\lib\911")
                    FileWriter.WriteLine("set opt911=\bin\m91\lib\911")
                    FileWriter.WriteLine("\bin\m91\bin\fasm911s obj\globals.asm -o obj\globals.obj -f obj\ks_408.opa")
                    FileWriter.WriteLine("\bin\m91\bin\fcc911s plc.c -o obj\plc.obj -f obj\ks_408.opc")
                    FileWriter.WriteLine("\bin\m91\bin\flnk911s -f obj\plc_408.opl")
                    FileWriter.WriteLine("\bin\m91\bin\f2ms -f obj\plc_408.opv")
                    FileWriter.WriteLine("..\h8300-as setup.asm -o obj\setup.obj")
                    FileWriter.WriteLine("..\h8300-ld obj\setup.obj -o obj\setup.s20 -T obj\setup.lnk --oformat srec --relax -Map setup.map")
                    'usa la directory work corrente per uniformità con il default
                    FileWriter.WriteLine("..\file_mrg obj\setup.s20 obj\plc.s20 obj\user.s20 -8")
                    FileWriter.WriteLine("..\h8300-as pages.asm -o obj\pages.obj")
                    FileWriter.WriteLine("..\h8300-ld obj\pages.obj -o obj\pages.s20 -T obj\pages.lnk --oformat srec --relax -Map pages.map")
                    FileWriter.WriteLine("..\file_mrg obj\pages.s20 obj\user.s20 user.s20")
                Else
                    'se NO opzione 1 e NO flag 408
                    FileWriter.WriteLine("..\plc_h8s plc.plc")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    FileWriter.WriteLine("..\h8300-as plc.asm -o plc.obj")
                    FileWriter.WriteLine("..\h8300-ld plc.obj -o plc.s20 -T plc.lnk  --oformat srec --relax")
                    FileWriter.WriteLine("if errorlevel 1 pause")
                    'alla fine una copia usualmente tutto lo spazio disponibile libero
                    FileWriter.WriteLine("..\file_mrg_std plc.s20 dlc_vers.s20 tmp.s20")
                    FileWriter.WriteLine("..\file_mrg tmp.s20 pages.s20 plc.s20")
                End If
            End If

            ' Closing here flushes go.bat to disk before it is executed. The Finally block closing
            ' it again does no harm.
            FileWriter.Close()

            ' controlla se è attiva la modalità PLCTerm per inserire le WORD iniziale 
            If Terminale.Opzioni(NUM_PAR_VAR) And Terminale.ModePLCTerm Then

                ' qui non ne ho bisogno qual'ora la compilazione fosse da file
                If Not IO.File.Exists(NomeFile + "\plc.plc") Then
                    Fs = IO.File.Create(NomeFile + "\plc.plc")
                    Fs.Close()
                End If
                ' controlla se è una compilazione da file testo

            Else

                ' With programming enabled, CompilazioneLadder(True) is expected to regenerate
                ' plc.plc. On failure only the flags are set here and MsgCompila keeps whatever
                ' value it already had.
                If Terminale.Programmazione Then

                    ' tutto rigenera il file PLC.PLC se ha programmazione
                    If CompilazioneLadder(True) = False Then
                        FlgOK = False
                        FlgCloseComp = True
                        Return False
                        Exit Function
                    End If

                    ' qui non ne ho bisogno qual'ora la compilazione fosse da file
                    If Not IO.File.Exists(NomeFile + "\plc.plc") Then
                        FileStreamAsm = IO.File.Create(NomeFile + "\plc.plc")
                        FileStreamAsm.Close()
                    End If

                Else

                    ' Without programming, plc.plc is overwritten with TmpIstructionList.txt from
                    ' the Resources folder. If that file is missing, Copy throws and the Catch
                    ' reports the exception message.
                    NomeFileAsm = Variabili_Costanti.WorkDirectory + "\Resources\TmpIstructionList.txt"

                    ' qui non ne ho bisogno qual'ora la compilazione fosse da file
                    If Not IO.File.Exists(NomeFile + "\plc.plc") Then
                        FileStreamAsm = IO.File.Create(NomeFile + "\plc.plc")
                        FileStreamAsm.Close()
                    End If

                    IO.File.Copy(NomeFileAsm, NomeFile + "\plc.plc", True)

                End If

                ' Both markers must be found in plc.plc before go.bat is allowed to run.
                Dim ValFlagEND As Boolean = False
                Dim ValFlagInitialize As Boolean = False

                ' The file is read with the default system encoding.
                Dim StreamRead As New IO.StreamReader(NomeFile + "\plc.plc", System.Text.Encoding.Default)

                ' S is a shared field, not a local, so it keeps the last line read after the loop.
                S = String.Empty

                While Not StreamRead.EndOfStream
                    S = StreamRead.ReadLine()
                    ' salta le righe di commento
                    If S.ToUpper.Trim.StartsWith(";") Then Continue While
                    Dim I As Integer = S.IndexOf(";")
                    Dim CC As String = If(I < 0, S, S.Substring(0, I))
                    If CC.ToUpper.Trim = "END" Then ValFlagEND = True
                    If CC.ToUpper.Trim.EndsWith("INITIALIZE") Then ValFlagInitialize = True
                End While

                StreamRead.Close()

                ' A missing END or INITIALIZE fails with message 1372. This path sets FlgClose,
                ' where the other failure paths set FlgCloseComp.
                If (ValFlagEND = False) OrElse (ValFlagInitialize = False) Then
                    MsgCompila = ResourcesLang(1372)
                    TitCompila = ResourcesLang(427)
                    FlgOK = False
                    FlgClose = True
                    Return False
                    Exit Function
                End If

            End If

            ' esegue il file go.bat solo nel caso in cui sia presente per destinazione
            If IO.File.Exists(NomeFile + "\go.bat") = False Then
                ' Er05 is reported only if go.bat has disappeared between writing and execution.
                MsgCompila = ResourcesLang(483) + " Er05: " + NomeFile + "Go.Bat !"
                TitCompila = ResourcesLang(427)
                FlgOK = False
                FlgCloseComp = True
                Return False
                Exit Function
            End If

            ' lancia il file di comando go.bat solo se compilato correttamente
            Shell(NomeFile + "\go.bat", AppWinStyle.NormalFocus, True, -1)

            ' Shell runs go.bat and waits with no time limit (-1), so this line runs only after
            ' the script ends. True means the script ran, not that every tool succeeded; tool
            ' errors show only through the console pauses.
            Return True

        Catch ex As System.Exception
            ' Any exception, from a file operation, ChDrive or the copies, is reported with its
            ' own message under title 427.
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(427)
            FlgOK = False
            FlgCloseComp = True
            Return False
        Finally
            ' This closes a writer left open when an exception hit while simul.asm or go.bat was
            ' being written, and resets the shared field.
            If FileWriter IsNot Nothing Then FileWriter.Close()
            FileWriter = Nothing
        End Try

    End Function

End Class
