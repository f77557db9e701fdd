' Lets the user pick up to eight fonts for the terminal from the font catalogue, and optionally
' compile and send them. On load the form copies Terminale.SetFonts and moves user.s20 aside as
' user_app.s20. Each click on a check box rewrites Terminale.SetFonts and recompiles through
' frmCompila.CompilaFonts, and undoes the click if that fails. Cancel restores the copy and Exit
' keeps the checked list; both close through ChiudiGestioneFont, which renames user_app.s20 back
' to user.s20. Option Compare Text makes the font-name comparisons case-insensitive.
Option Compare Text
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Public Class frmGestioneFont
    ''' <summary>
    ''' Copy of Terminale.SetFonts taken at load, used only by Cancel to undo the changes.
    ''' </summary>
    Dim TmpSetFonts As List(Of String)
    Dim MaxFont As String
    Dim DimMaxFont As Integer
    Dim ValFont As Integer
    Dim FlgFont As Boolean
    Dim IniFont As String
    ''' <summary>
    ''' Folder where user.s20 and its user_app.s20 backup live, built during Load.
    ''' </summary>
    Dim NomeFile As String

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Terminale.SetFonts.Clear()
        For i As Integer = 0 To TmpSetFonts.Count - 1
            Terminale.SetFonts.Add(TmpSetFonts(i))
        Next
        ChiudiGestioneFont()
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        SalvaSetFonts()
        ChiudiGestioneFont()
    End Sub

    Private Sub btnInviaFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaFont.Click
        Dim FlgDebug As Boolean
        ' Compiling and sending happen only when NumColors is 65536; otherwise the key or button
        ' does nothing.
        If NumColors = 65536 Then
            If frmCompila.CompilaFonts(NomeFile) = True Then
                FlgRemote = My.Settings.SerRem
                ' Records whether the debugger was running, so the Finally block restarts it only
                ' in that case.
                FlgDebug = FlgStartDebug
                ' Once a send is attempted, Cancel stays disabled and can no longer restore the
                ' old font set.
                btnAnnulla.Enabled = False
                If FlgStartDebug = True Then
                    MDIMain.SpegniDebugger(True)
                    ' Waits one second after stopping the debugger before starting the send.
                    Thread.Sleep(1000)
                End If
                Try
                    Funzioni_Programma.ChiudiFormSempreInPrimoPiano()
                    FlgTxPages = False
                    FlgTxPLC = True
                    FlgTx = 2

                    frmTrasmetti.ShowDialog()
                Catch ex As Exception
                    frmWait.Close()
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    If FlgDebug = True Then MDIMain.AccendiDebugger()
                    FlgOnCompTx = False
                    FlgRemote = False
                End Try
            End If
        End If
    End Sub

    Private Sub frmGestioneFont_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                ' F1 runs the same path as the send button, with the same colour check.
                btnInviaFont_Click(sender, e)
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "FontManagement.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub
    Private Sub frmGestioneFont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Funzioni_Programma.SceltaIconaForm()
        FlgOnLoad = True
        ' Drops the last part of PathSys, so "\a\b\c" gives SysDlcDirectory & "\a\b". If PathSys
        ' has no backslash, LastIndexOf returns -1 and Substring throws.
        NomeFile = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
        AggiornaTestiGestioneFont()

        IniFont = "80E0000"
        DimMaxFont = Convert.ToInt32("1FFFF", 16)

        TmpSetFonts = New List(Of String)
        TmpSetFonts.Clear()
        For i As Integer = 0 To Terminale.SetFonts.Count - 1
            TmpSetFonts.Add(Terminale.SetFonts(i))
        Next

        CheckedListBoxFonts.Items.Clear()
        ' Starts at 1, so catalogue entry 0 is never listed, and list row i-1 holds font code i.
        For i As Integer = 1 To ElencoFont.Count - 1
            Dim TmpStr As String = Funzioni_Programma.FontFromCodeToName(i)
            CheckedListBoxFonts.Items.Add(TmpStr)
            For j As Integer = 0 To Terminale.SetFonts.Count - 1
                If Terminale.SetFonts(j) = TmpStr Then
                    CheckedListBoxFonts.SetItemChecked(i - 1, True)
                    Exit For
                End If
            Next
        Next

        lblNumFont.Text = ResourcesLang(1313) & " = " & CheckedListBoxFonts.CheckedItems.Count & " / " & 8.ToString
        ' The old backup is deleted first, because RenameFile throws if user_app.s20 already
        ' exists.
        If IO.File.Exists(NomeFile & "\user_app.s20") = True Then _
            IO.File.Delete(NomeFile & "\user_app.s20")
        If IO.File.Exists(NomeFile & "\user.s20") = True Then _
            My.Computer.FileSystem.RenameFile(NomeFile & "\user.s20", "user_app.s20")
        Me.BringToFront()
        ' Only after this point does CheckedListBoxFonts_SelectedValueChanged react to clicks.
        FlgOnLoad = False
    End Sub
    Private Sub AggiornaTestiGestioneFont()
        Text = ResourcesLang(1317)
        lblElencoFont.Text = ResourcesLang(1318)

        lblFontInterni.Text = ResourcesLang(1319) & " Standard"
        btnInviaFont.Values.Text = ResourcesLang(1320) & " [ F1 ]"
        lblInfo.Text = ResourcesLang(1439)
        lblSerRem.Text = "[" & If(My.Settings.SerRem = False, ResourcesLang(223), ResourcesLang(1115)) & "]"

        btnAnnulla.Text = ResourcesLang(10)
    End Sub
    Private Sub ChiudiGestioneFont()
        ' Restores the backup over user.s20 on both Cancel and Exit. If no backup exists, user.s20
        ' is left as it is.
        If IO.File.Exists(NomeFile & "\user_app.s20") = True Then
            IO.File.Delete(NomeFile & "\user.s20")
            My.Computer.FileSystem.RenameFile(NomeFile & "\user_app.s20", "user.s20")
        End If
        Close()
    End Sub

    Private Sub SalvaSetFonts()
        Terminale.SetFonts.Clear()
        For i As Integer = 0 To CheckedListBoxFonts.Items.Count - 1
            If CheckedListBoxFonts.GetItemChecked(i) Then
                Terminale.SetFonts.Add(CheckedListBoxFonts.Items(i).ToString)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns False as soon as ControllaUsoFont is true for font code i at any size index that is
    ''' not skipped. Index j = 0..4 stands for sizes 16, 24, 32, 48 and 64. For Arial and Arial
    ''' Bold, index 2 is always skipped, and 3 and 4 are also skipped when the screen is at least
    ''' 800x480. So Arial on an 800x480 screen is checked only at j = 0 and 1.
    ''' </summary>
    Private Function CheckListFont(ByVal i As Integer) As Boolean
        Dim TmpFontSize As String
        Dim TmpFont As String
        For j As Integer = 0 To 4
            TmpFont = Funzioni_Programma.FontFromCodeToName(i)
            ' < --- Modificha del 29-02-2012 --- >
            ' 16 24 32 48 64 --> Aree e pulsanti
            Select Case j
                Case 0 : TmpFontSize = "16"
                Case 1 : TmpFontSize = "24"
                Case 2 : TmpFontSize = "32"
                Case 3 : TmpFontSize = "48"
                Case Else : TmpFontSize = "64"
            End Select
            If TmpFont = "Arial" OrElse TmpFont = "Arial Bold" Then
                If j = 2 Then Continue For
                If Terminale.XMax >= 800 AndAlso Terminale.YMax >= 480 Then
                    If j = 3 _
                    OrElse j = 4 Then Continue For
                End If
            End If
            ' < --- FINE Modificha del 29-02-2012 --- >
            ' < --- Modificha del 04-04-2011 (piu-grande) --- >
            If Funzioni_Programma.ControllaUsoFont(i, j) Then Return False
            ' < --- FINE Modificha del 04-04-2011 --- >
        Next
        Return True
    End Function


    Private Sub CheckedListBoxFonts_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxFonts.SelectedValueChanged
        Dim index As Integer
        ' Skips the changes made while Load fills the list.
        If FlgOnLoad Then Exit Sub
        index = CheckedListBoxFonts.Items.IndexOf(CheckedListBoxFonts.SelectedItem)
        ' A ninth check is undone right away, so the count never stays above eight.
        If CheckedListBoxFonts.CheckedItems.Count > 8 Then
            CheckedListBoxFonts.SetItemChecked(index, False)
            MessageBox.Show(ResourcesLang(1275), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' This runs whether the row was checked or unchecked. A font that fails CheckListFont is
        ' forced back to checked, and PageErrFont is shown in the message.
        If Not CheckListFont(Funzioni_Programma.FontFromNameToCode(CheckedListBoxFonts.SelectedItem.ToString)) Then
            CheckedListBoxFonts.SetItemChecked(index, True)
            MessageBox.Show(ResourcesLang(1321) & Chr(13) & Chr(10) & ResourcesLang(1322) & " " & PageErrFont.ToString, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        SalvaSetFonts()
        ' Recompiles with the new selection. On failure the row is unchecked and SetFonts is saved
        ' again, so it still matches the list.
        If Not frmCompila.CompilaFonts(NomeFile) Then
            CheckedListBoxFonts.SetItemChecked(index, False)
            MessageBox.Show(ResourcesLang(1275), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            SalvaSetFonts()
        End If
        lblNumFont.Text = ResourcesLang(1313) & " = " & CheckedListBoxFonts.CheckedItems.Count & " / " & 8.ToString
    End Sub
End Class
