Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Runs the program as a user starts it, in a process of its own (no arguments, so the start dialog opens),
''' with a scenario of the tests answering its modal windows; the scenario's results come back as lines "RIS key=value".</summary>
Public Module Programma
    ''' <summary>Each modal window that opens goes to the first of these that returns True; the others are closed.</summary>
    Public Gestori As New List(Of Func(Of Form, Boolean))
    ''' <summary>Run once the start has ended and the main window is up, with no modal window open.</summary>
    Public Lavoro As Action
    Public Visti As New List(Of String)
    Private Timer As Timer
    Private Fatto As Boolean

    ''' <summary>Child side: LP_SCENARIO names "Type|Method" of the scenario that registers Gestori and Lavoro.</summary>
    Public Sub Main()
        Dim Parti() As String = Environment.GetEnvironmentVariable("LP_SCENARIO").Split("|"c)
        Type.GetType(Parti(0)).GetMethod(Parti(1)).Invoke(Nothing, Nothing)
        AddHandler Application.Idle, Sub()
                                         If Timer IsNot Nothing Then Exit Sub
                                         Timer = New Timer With {.Interval = 100}
                                         AddHandler Timer.Tick, AddressOf Controlla
                                         Timer.Start()
                                     End Sub
        Global.LogicPaint.My.MyApplication.Main(New String() {})
        Fine(Nothing)
    End Sub

    Public Sub Ris(Chiave As String, Valore As Object)
        Console.WriteLine("RIS " & Chiave & "=" & CStr(Valore).Replace(vbCr, " ").Replace(vbLf, " "))
    End Sub

    Private Sub Fine(Errore As Exception)
        If Errore IsNot Nothing Then Ris("errore", Errore.ToString())
        Ris("visti", String.Join(" | ", Visti))
        Console.Out.Flush()
        Environment.Exit(0)
    End Sub

    Private Sub Controlla(sender As Object, e As EventArgs)
        Dim Aperti As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        For Each F As Form In Aperti
            ' The program reuses its forms: one that has been hidden is answered again when it shows again.
            If Not F.Visible AndAlso F.Tag Is "visto" Then F.Tag = Nothing
            If Not F.Visible OrElse Not F.Modal OrElse F.Tag Is "visto" Then Continue For
            F.Tag = "visto"
            Dim Campo As FieldInfo = F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Visti.Add(If(Campo Is Nothing, F.Name, CStr(Campo.GetValue(F))))
            F.BeginInvoke(New Action(Sub()
                                         Try
                                             If Not Gestori.Any(Function(G) G(F)) Then F.Close()
                                         Catch ex As Exception
                                             Fine(ex)
                                         End Try
                                     End Sub))
        Next
        Dim Principale As Form = Aperti.FirstOrDefault(Function(F) TypeOf F Is LogicPaint.MDIMain)
        If Fatto OrElse Principale Is Nothing OrElse Not Principale.Visible OrElse Aperti.Any(Function(F) F.Modal AndAlso F.Visible) Then Exit Sub
        Fatto = True
        Principale.BeginInvoke(New Action(Sub()
                                              Try
                                                  If Lavoro IsNot Nothing Then Lavoro()
                                                  Fine(Nothing)
                                              Catch ex As Exception
                                                  Fine(ex)
                                              End Try
                                          End Sub))
    End Sub

    ''' <summary>Answers the start dialog with New [N], picks Terminale in frmNuovo and accepts the project options, as a user
    ''' making a new project does.</summary>
    Public Sub NuovoProgetto(Terminale As String)
        Gestori.Add(Function(F)
                        Select Case True
                            Case TypeOf F Is LogicPaint.frmSceltaIniziale : Premi(F, Keys.N)
                            Case TypeOf F Is LogicPaint.frmNuovo
                                Dim N = DirectCast(F, LogicPaint.frmNuovo)
                                N.cmbTerminali.SelectedItem = Terminale
                                N.btnOK.PerformClick()
                            Case TypeOf F Is LogicPaint.frmOpzioniProgetto : DirectCast(F, LogicPaint.frmOpzioniProgetto).btnOK.PerformClick()
                            Case Else : Return False
                        End Select
                        Return True
                    End Function)
    End Sub

    ''' <summary>A key pressed on a form (its KeyDown handlers run as for a real key press).</summary>
    Public Sub Premi(F As Control, Tasto As Keys)
        F.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, {New KeyEventArgs(Tasto)})
    End Sub

    ''' <summary>Parent side: runs the scenario in a new process of this assembly and returns its results.</summary>
    Public Function Esegui(Scenario As Action, Optional Secondi As Integer = 120) As Dictionary(Of String, String)
        Dim Info As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)}
        Info.EnvironmentVariables("LP_SCENARIO") = Scenario.Method.DeclaringType.AssemblyQualifiedName & "|" & Scenario.Method.Name
        ' Fresh user settings for each run.
        Info.EnvironmentVariables("XDG_DATA_HOME") = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "lp_" & Guid.NewGuid().ToString("N"))).FullName
        Dim Figlio As Process = Process.Start(Info)
        Dim Errori As Threading.Tasks.Task(Of String) = Figlio.StandardError.ReadToEndAsync()
        Dim Uscita As Threading.Tasks.Task(Of String) = Figlio.StandardOutput.ReadToEndAsync()
        If Not Figlio.WaitForExit(Secondi * 1000) Then Figlio.Kill() : Throw New TimeoutException(Uscita.Result)
        Dim R As New Dictionary(Of String, String)
        For Each Riga As String In Uscita.Result.Split(ControlChars.Lf)
            If Riga.StartsWith("RIS ") Then R(Riga.Substring(4, Riga.IndexOf("="c) - 4)) = Riga.Substring(Riga.IndexOf("="c) + 1).TrimEnd(ControlChars.Cr)
        Next
        R("uscita") = Figlio.ExitCode.ToString()
        If R.ContainsKey("errore") Then Throw New Exception(R("errore"))
        Return R
    End Function
End Module
