' Runs the main window's lifecycle: on load it clears leftovers in the start-up folder, restores
' menu, theme and connection choices from My.Settings, and writes a test file into Resources,
' ending the process if that fails. It then hooks the LED picture boxes and either shows the
' start-up choice dialog or opens the project passed on the command line.
' InizializzazioneStrutture creates the shared project lists and PuliziaStrutture empties them, so
' the first must run before the second. On closing, unsaved edits can be saved before the debugger
' is stopped. Resize events keep the scroll bars and seven tool windows in step with the main
' form.
Option Compare Text
Option Strict On
Option Explicit On
Imports System.Threading
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Net.Sockets
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Variabili"

#End Region

#Region "Window_Load"
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim lsTmp() As String
        Dim FileList() As String
        Dim t As Control

        ' Every path below is built from the executable's folder with a literal backslash
        ' separator.
        WorkDirectory = Application.StartupPath
        SysDlcDirectory = WorkDirectory & "\Sys_Dlc"

        ' First.txt is removed on every start when present, so its presence only lasts until the
        ' next launch.
        If File.Exists(WorkDirectory & "\First.txt") Then
            File.Delete(WorkDirectory & "\First.txt")
        End If

        Dim Path As String = WorkDirectory & "\Debug"

        ' Each subfolder's files are deleted before the subfolder is removed recursively, then the
        ' top-level files and the folder itself, so the whole Debug tree is gone after this block.
        If Directory.Exists(Path) = True Then
            lsTmp = IO.Directory.GetDirectories(Path)

            For Each sDir As String In lsTmp
                FileList = IO.Directory.GetFiles(sDir)

                For Each sFile As String In FileList
                    IO.File.Delete(sFile)
                Next

                IO.Directory.Delete(sDir, True)
            Next

            FileList = IO.Directory.GetFiles(Path)

            For Each sFile As String In FileList
                IO.File.Delete(sFile)
            Next

            IO.Directory.Delete(Path, True)
        End If

        ' The flag is forced off here, so the separator and the activation-code menu item always
        ' start hidden.
        FlgENAPassword = False

        ToolStripSeparator45.Visible = FlgENAPassword
        tsmActivationCode.Visible = FlgENAPassword

        ' Reload rereads the stored values, dropping any unsaved in-memory changes, before any
        ' setting is read below.
        My.Settings.Reload()

        ' LinguaPC 0 checks Italiano because Not CBool(0) is True; any other value unchecks it, so
        ' 2 checks only Polacco and a value outside 0 to 3 leaves all four unchecked.
        tsmItaliano.Checked = Not CBool(My.Settings.LinguaPC)
        tsmInglese.Checked = CBool(My.Settings.LinguaPC = 1)
        tsmPolacco.Checked = CBool(My.Settings.LinguaPC = 2)
        tsmTedesco.Checked = CBool(My.Settings.LinguaPC = 3)

        ' Each theme sets a palette and passes UpdateCollapsedSizing one True flag at the theme's
        ' position plus its index; Case Else covers 1 and any unknown value, so Tema 9 gets Silver
        ' with the second flag and index 1.
        Select Case My.Settings.Tema
            Case 0
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                UpdateCollapsedSizing(True, False, False, False, False, False, False, False, 0)
            Case 2
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Black
                UpdateCollapsedSizing(False, False, True, False, False, False, False, False, 2)
            Case 3
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
                UpdateCollapsedSizing(False, False, False, True, False, False, False, False, 3)
            Case 4
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparklePurple
                UpdateCollapsedSizing(False, False, False, False, True, False, False, False, 4)
            Case 5
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
                UpdateCollapsedSizing(False, False, False, False, False, True, False, False, 5)
            Case 6
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
                UpdateCollapsedSizing(False, False, False, False, False, False, True, False, 6)
            Case 7
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
                UpdateCollapsedSizing(False, False, False, False, False, False, False, True, 7)
            Case Else
                Me.DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
                UpdateCollapsedSizing(False, True, False, False, False, False, False, False, 1)
        End Select

        Me.Icon = SceltaIconaForm()

        ' An empty log path falls back to Resources\LogDebugger.txt and is saved at once so the
        ' default persists.
        If My.Settings.PathFileLog = String.Empty Then
            My.Settings.PathFileLog = WorkDirectory & "\Resources\LogDebugger.txt"
            My.Settings.Save()
        End If

        tsmAggionamentiAutomatici.Checked = My.Settings.AutoUpdate
        tsmAutoControlloPagine.Checked = My.Settings.AutoCheckPages

        AggiornaLingua(True)

        ' Stored integers go straight into SelectedIndex, so a value beyond a combo's item count
        ' raises ArgumentOutOfRangeException.
        tscPortaComPc.SelectedIndex = My.Settings.PortaComPC
        tscTastiera.SelectedIndex = My.Settings.Tastiera
        tscGriglia.SelectedIndex = My.Settings.Griglia
        tscGrigliaLadder.SelectedIndex = My.Settings.GrigliaLadder
        tscIcone.SelectedIndex = My.Settings.Icone
        tscProtocolloTrasmissione.SelectedIndex = My.Settings.ProtocolloTX
        tscBaudRateOnLine.SelectedIndex = My.Settings.BaudRateOnLine
        tscBaudRateGTS_240.SelectedIndex = My.Settings.BaudRateGTS240
        tsmCompilazioneKS556.Checked = My.Settings.CompilazioneKS556
        tsmFastLoadPages.Checked = My.Settings.FastLoadPages
        ' The boolean setting maps to index 0 for False and 1 for True.
        tscInvioSerRem.SelectedIndex = If(My.Settings.SerRem = False, 0, 1)
        tscMinAutoSave.SelectedIndex = My.Settings.MinAutoSave
        tsmAutoSave.Checked = My.Settings.AutoSave
        ' The leading ampersand makes the first character the menu mnemonic; the suffix text is
        ' chosen by the Checked state just restored.
        tsmAutoSave.Text = "&" & ResourcesLang(519) & " : " & If(tsmAutoSave.Checked = True, ResourcesLang(895), ResourcesLang(896))
        CntAutoSave = 0

        ' The autosave counter starts from zero and the timer runs only when autosave is checked.
        TimerAutoSave.Enabled = tsmAutoSave.Checked

        ' The help file is a PDF for the HSD version and a CHM otherwise.
        NomeFileHelp = WorkDirectory
        If VERSIONE_PROGRAMMA = eNumVersioni.HSD Then
            If My.Settings.LinguaPC = 0 Then
                NomeFileHelp = NomeFileHelp & "\HSD_help.pdf"
            Else
                NomeFileHelp = NomeFileHelp & "\HSD_help.pdf"
            End If
        Else
            If My.Settings.LinguaPC = 0 Then
                NomeFileHelp = NomeFileHelp & "\LP_help.chm"
            Else
                NomeFileHelp = NomeFileHelp & "\LP_help.chm"
            End If
        End If

        AggiornaStatusStripMain()
        LeggiSettaggiPrj()

        CarSpecialeCTRL = String.Empty
        FileName = String.Empty

        FlgEnaTimerLamp = True

        Me.Text = My.Application.Info.Title

        ' A one-line file is written into Resources; if that fails an error is shown, the notify
        ' icon is disposed and End stops the process immediately, without running further form
        ' events.
        Try
            FileWriter = New StreamWriter(WorkDirectory & "\Resources\TmpIstructionList.txt")
            FileWriter.WriteLine(String.Empty)
            FileWriter.Close()
            FileWriter = Nothing
        Catch ex As Exception
            MessageBox.Show(ResourcesLang(972), ResourcesLang(973), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ChiudiFormSempreInPrimoPiano()
            NotifyIcon.Dispose()
            End
        End Try

        ' The splash screen is closed only after the settings and resource checks above have
        ' finished.
        frmSplashScreen.Close()

        ' Only PictureBox children of picPagine whose name contains picLed are hidden and get the
        ' click and move handlers; String.Contains compares ordinally, so Option Compare Text does
        ' not change this match.
        For Each t In picPagine.Controls
            If TypeOf t Is PictureBox Then
                If t.Name.Contains("picLed") Then
                    t.Visible = False
                    AddHandler t.Click, AddressOf Led_Click
                    AddHandler t.MouseMove, AddressOf Led_MouseMove
                End If
            End If
        Next

        ' Obtain command line args for program
        Dim args() As String = System.Environment.GetCommandLineArgs()

        ' Element 0 is the executable path, so a count of 1 means no file was given; only args(1)
        ' is used and extra arguments are ignored.
        If args.Count <= 1 Then
            FileName = String.Empty
            frmSceltaIniziale.ShowDialog()
            FlgFocus = True
        Else
            ApriProgettoEsistente(args(1).ToString, False)
        End If

        ' Empty recent-file slots show a dash instead of a blank menu entry.
        tsmRecentFile1.Text = If(My.Settings.Recente_1 = String.Empty, "-", My.Settings.Recente_1)
        tsmRecentFile2.Text = If(My.Settings.Recente_2 = String.Empty, "-", My.Settings.Recente_2)
        tsmRecentFile3.Text = If(My.Settings.Recente_3 = String.Empty, "-", My.Settings.Recente_3)
        tsmRecentFile4.Text = If(My.Settings.Recente_4 = String.Empty, "-", My.Settings.Recente_4)

        tscZoom.ToolTipText = ResourcesLang(547) & vbCr & ResourcesLang(548)

        ' Terminale must already exist here; its colour flag picks the black-and-white or the
        ' colour pair of stored label colours.
        If Terminale.DisplayColori = False Then
            lblForeColor.BackColor = My.Settings.ForeColor_BW
            lblBackColor.BackColor = My.Settings.BackColor_BW
        Else
            lblForeColor.BackColor = My.Settings.ForeColor_COLOR
            lblBackColor.BackColor = My.Settings.BackColor_COLOR
        End If

        ' A width of 0 hides column 6 of the variable list for the HSD version.
        If VERSIONE_PROGRAMMA = eNumVersioni.HSD Then
            lwVariabili.Columns(6).Width = 0
        End If

    End Sub
#End Region

#Region "Initialize Strutture"

    ''' <summary>
    ''' Every call replaces the lists with new empty instances, so references taken earlier keep the
    ''' old contents. ElencoTabelleHTML must already be an array with slots 0 to 7. ReDim to -1
    ''' leaves zero-length arrays with UBound -1 rather than Nothing, so later length checks work.
    ''' </summary>
    Public Sub InizializzazioneStrutture()

        Terminale = New StrutturaTerminale

        VariabiliEsterne = New List(Of StrutturaVariabileEsterna)

        VariabiliConfig = New List(Of StrutturaVariabileConfig)

        TCP_Client_Slots = New List(Of StrutturaSlotTcpClient)

        MQTT_List_JSON = New List(Of StrutturaMqttListJson)

        NodiCAN = New List(Of StrutturaNodoCan)

        Espansioni = New List(Of StrutturaEspansioni)

        ElencoDebug = New List(Of StrutturaVarDebug)

        CanaliPID = New List(Of StrutturaCanalePID)

        Encoders = New List(Of StrutturaEncoders)

        WeekProgs = New List(Of StrutturaWeekProg)

        Logs = New List(Of StrutturaLog)

        ElencoTabelleMOVT = New List(Of StrutturaTabelleMOVT)

        For i As Integer = 0 To 7
            ElencoTabelleHTML(i) = New List(Of StrutturaTabelleHTML)
        Next

        ElencoInputSimul = New List(Of StrutturaINPSimulatore)

        FunzioniLadder = New List(Of StrutturaFunzioniLadder)

        ElencoFont = New List(Of String)

        ReDim ImgGrafica(-1)
        ReDim FlagImgGrafica(-1)
        ReDim PictureImgGrafica(-1)

    End Sub

#End Region

#Region "Clear Strutture"

    ''' <summary>
    ''' Clear empties the existing lists in place, so references held elsewhere stay valid.
    ''' FlgOnLoad is raised for the whole clean-up and reset in Finally even on failure; if the
    ''' lists were never created, the NullReferenceException is caught and shown as a message.
    ''' </summary>
    Public Sub PuliziaStrutture()

        Try
            FlgOnLoad = True

            VariabiliEsterne.Clear()

            VariabiliConfig.Clear()

            NodiCAN.Clear()

            Espansioni.Clear()

            ElencoDebug.Clear()

            CanaliPID.Clear()

            Encoders.Clear()

            WeekProgs.Clear()

            Logs.Clear()

            ElencoTabelleMOVT.Clear()

            TCP_Client_Slots.Clear()

            MQTT_List_JSON.Clear()

            For i As Integer = 0 To 7
                ElencoTabelleHTML(i).Clear()
            Next

            ElencoInputSimul.Clear()

            FunzioniLadder.Clear()

            ElencoFont.Clear()

            ' The font list is refreshed only after ElencoFont has been emptied.
            AggiornaElencoFont()

            PulisciVariabili()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            FlgOnLoad = False
        End Try
    End Sub

#End Region

#Region "Chiusura Main"
    ''' <summary>
    ''' With unsaved edits, Yes saves then closes, No closes without saving and Cancel keeps the
    ''' form open; without edits no prompt appears.
    ''' </summary>
    Private Sub MDIMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim Risposta As DialogResult

        If FlgEditPrj = True Then
            Risposta = MessageBox.Show(ResourcesLang(444),
                                       ResourcesLang(2),
                                       MessageBoxButtons.YesNoCancel,
                                       MessageBoxIcon.Question)

            If Risposta = DialogResult.Yes Then
                SalvaProgetto(FileName, False, False)
            End If

            If Risposta = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            Else
                e.Cancel = False
            End If
        End If

        ' Reached for Yes, No or no pending edits, so the debugger stops and the notify icon is
        ' disposed only when closing actually proceeds.
        SpegniDebugger(False)

        ChiudiFormSempreInPrimoPiano()

        NotifyIcon.Dispose()

    End Sub
#End Region

#Region "Resize Main"
    ''' <summary>
    ''' Scroll bars are recalculated on every resize because the visible area changes.
    ''' </summary>
    Private Sub MDIMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ImpostaVisualizzazioneHScrollBarStrumenti()
        AggiornaScrollBar()
    End Sub
#End Region

#Region "Size Changed Main"

    ''' <summary>
    ''' SizeChanged also fires on ordinary resizes, so the restore branch runs then as well. On
    ''' minimise all seven states are saved in slots 0 to 6 before any window changes, so restoring
    ''' puts each visible tool window back to its own prior state, e.g. a maximised frmElenco
    ''' returns maximised.
    ''' </summary>
    Private Sub MDIMain_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        If Me.WindowState = FormWindowState.Minimized Then
            SaveWindowsState(0) = frmIstruzioni.WindowState
            SaveWindowsState(1) = frmRiferimenti.WindowState
            SaveWindowsState(2) = frmEditorSimbolico.WindowState
            SaveWindowsState(3) = frmFunctionBlock.WindowState
            SaveWindowsState(4) = frmTabellaCirillico.WindowState
            SaveWindowsState(5) = frmElenco.WindowState
            SaveWindowsState(6) = frmTabellaColori.WindowState

            If frmIstruzioni.Visible = True Then frmIstruzioni.WindowState = Me.WindowState
            If frmRiferimenti.Visible = True Then frmRiferimenti.WindowState = Me.WindowState
            If frmEditorSimbolico.Visible = True Then frmEditorSimbolico.WindowState = Me.WindowState
            If frmFunctionBlock.Visible = True Then frmFunctionBlock.WindowState = Me.WindowState
            If frmTabellaCirillico.Visible = True Then frmTabellaCirillico.WindowState = Me.WindowState
            If frmElenco.Visible = True Then frmElenco.WindowState = Me.WindowState
            If frmTabellaColori.Visible = True Then frmTabellaColori.WindowState = Me.WindowState
        Else
            If frmIstruzioni.Visible = True Then frmIstruzioni.WindowState = SaveWindowsState(0)
            If frmRiferimenti.Visible = True Then frmRiferimenti.WindowState = SaveWindowsState(1)
            If frmEditorSimbolico.Visible = True Then frmEditorSimbolico.WindowState = SaveWindowsState(2)
            If frmFunctionBlock.Visible = True Then frmFunctionBlock.WindowState = SaveWindowsState(3)
            If frmTabellaCirillico.Visible = True Then frmTabellaCirillico.WindowState = SaveWindowsState(4)
            If frmElenco.Visible = True Then frmElenco.WindowState = SaveWindowsState(5)
            If frmTabellaColori.Visible = True Then frmTabellaColori.WindowState = SaveWindowsState(6)
        End If

    End Sub

#End Region

End Class
