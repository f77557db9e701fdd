Option Compare Text

' Input simulator: for each input whether the simulator drives it ("Sync") and its value in each
' step. Start writes simul.asm, compiles and sends the program with the simulator, then opens the
' debugger, where the inputs that are not driven can be switched by hand.
Public Class frmSimul
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' NUM_STEP sets three things that must agree: the number of step columns, the length of each
    ''' Valore array that SalvaTabella rebuilds, and the number of byte lines in the SIMULATION
    ''' table of simul.asm.
    ''' </summary>
    Private Const NUM_STEP As Integer = 10

    ''' <summary>
    ''' Cells are read by position. Column 0 holds the name, column 1 holds Sync, and step k is
    ''' column 2 + k. Rows are added only in Load, in list order, so a row's Index is also its index
    ''' in ElencoInputSimul.
    ''' </summary>
    Private WithEvents dgvSimul As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False}
    Private WithEvents btnAvvia As New Button With {.Image = My.Resources.Simul00, .ImageAlign = ContentAlignment.MiddleLeft, .Width = 140, .Height = 40}
    Private WithEvents btnChiudi As New Button With {.Image = My.Resources.Simul01, .ImageAlign = ContentAlignment.MiddleLeft, .Width = 140, .Height = 40}

    Private Sub frmSimul_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Icon = SceltaIconaForm()
        Text = ResourcesLang(1127)
        Size = New Size(760, 560)
        StartPosition = FormStartPosition.CenterParent
        Dim Pulsanti As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 48, .FlowDirection = FlowDirection.RightToLeft}
        Pulsanti.Controls.AddRange({btnChiudi, btnAvvia})
        Controls.AddRange({dgvSimul, Pulsanti})
        btnAvvia.Text = ResourcesLang(1127)
        btnChiudi.Text = ResourcesLang(202)
        dgvSimul.Columns.Clear()
        dgvSimul.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "INP", .ReadOnly = True})
        dgvSimul.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "Sync"})
        For k As Integer = 0 To NUM_STEP - 1
            dgvSimul.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "Step " & k.ToString, .Width = 50})
        Next
        ' The step table holds one 16-bit word per step, so the first 16 inputs can be simulated.
        For i As Integer = 0 To Math.Min(NumINP, 16) - 1
            ' A new entry is created only when the list is too short, and its number is padded to
            ' two digits (input 3 gives "03"). Entries that already exist keep their Sync and step
            ' values, so these carry over from one opening of the form to the next.
            If ElencoInputSimul.Count <= i Then ElencoInputSimul.Add(New StrutturaINPSimulatore With {.Nome = "INP" & Separatore & i.ToString.PadLeft(2, "0"c)})
            Dim Riga As Integer = dgvSimul.Rows.Add(ElencoInputSimul(i).Nome, ElencoInputSimul(i).Sync)
            For k As Integer = 0 To NUM_STEP - 1
                ' Only the text "1" ticks a step. When Valore is shorter than NUM_STEP, the steps
                ' it does not reach show as unticked.
                dgvSimul(2 + k, Riga).Value = k < ElencoInputSimul(i).Valore.Length AndAlso ElencoInputSimul(i).Valore(k) = "1"
            Next
        Next
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Copies the grid back into ElencoInputSimul row by row. Each Valore is replaced with an array
    ''' of exactly NUM_STEP "0"/"1" strings. ScriviSimulAsm reads Valore(k) for every step, so this
    ''' must run before it.
    ''' </summary>
    Private Sub SalvaTabella()
        For Each Riga As DataGridViewRow In dgvSimul.Rows
            With ElencoInputSimul(Riga.Index)
                .Sync = CBool(Riga.Cells(1).Value)
                ReDim .Valore(NUM_STEP - 1)
                For k As Integer = 0 To NUM_STEP - 1
                    .Valore(k) = If(CBool(Riga.Cells(2 + k).Value), "1", "0")
                Next
            End With
        Next
    End Sub

    ''' <summary>Two bytes "0bfedcba98,0b76543210" for inputs 0-15, bit i set where Bit(i) is True.</summary>
    Private Function ByteSimul(ByVal Bit As Func(Of Integer, Boolean)) As String
        Dim S As String = String.Empty
        ' The loop runs from input 15 down to 0, so the first character belongs to input 15.
        ' AndAlso stops Bit from being called for an input that has no entry or no grid row, and
        ' such an input gives "0". For example, with only inputs 0 and 9 set, S is
        ' "0000001000000001" and the result is "0b00000010,0b00000001".
        For i As Integer = 15 To 0 Step -1
            S &= If(i < ElencoInputSimul.Count AndAlso i < dgvSimul.RowCount AndAlso Bit(i), "1", "0")
        Next
        Return "0b" & S.Substring(0, 8) & ",0b" & S.Substring(8)
    End Function

    ''' <summary>Writes simul.asm in the layout frmCompila gives it, with the table of this form.</summary>
    Private Sub ScriviSimulAsm(ByVal Cartella As String)
        ' Passing False overwrites any simul.asm already in the folder, so each start writes the
        ' file from the current table.
        Using W As New IO.StreamWriter(Cartella & "\simul.asm", False)
            W.WriteLine(";;;;;;  simulator  ;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
            W.WriteLine("       .GLOBAL SIMUL_CFG")
            W.WriteLine("SIMUL_CFG:")
            ' The input count written is the number of grid rows, which is at most 16. The masks
            ' for inputs 16 to 63 are always written as zero.
            W.WriteLine("       .word   " & dgvSimul.RowCount.ToString & "                              ; number of inputs")
            W.WriteLine("       .word   " & NUM_STEP.ToString & "                              ; number of step")
            W.WriteLine("       .byte   " & ByteSimul(Function(i) ElencoInputSimul(i).Sync) & "           ; 000..015 inputs mask")
            W.WriteLine("       .byte   0b00000000,0b00000000           ; 016..031 inputs mask")
            W.WriteLine("       .byte   0b00000000,0b00000000           ; 032..047 inputs mask")
            W.WriteLine("       .byte   0b00000000,0b00000000           ; 048..063 inputs mask")
            W.WriteLine(String.Empty)
            W.WriteLine("       .GLOBAL SIMULATION")
            W.WriteLine("SIMULATION:")
            W.WriteLine(";               fedcba98   76543210")
            For k As Integer = 0 To NUM_STEP - 1
                ' Writes one line per step, built from Valore(k), with the step number as a
                ' trailing comment.
                W.WriteLine("       .byte" & vbTab & ByteSimul(Function(i) ElencoInputSimul(i).Valore(k) = "1") & "           ;   " & k.ToString.PadLeft(3, " "c))
            Next
            ' The _SIGN block is left out only when the terminal is KS_556 and the KS556 compile
            ' setting is on.
            If Not (Terminale.Nome.ToUpper = "KS_556" AndAlso My.Settings.CompilazioneKS556) Then
                W.WriteLine("       .align   2")
                W.WriteLine("_SIGN: .word    31415")
                W.WriteLine("       .byte" & vbTab & "0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00")
                W.WriteLine("       .byte" & vbTab & "0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00")
            End If
            W.WriteLine("       .end")
        End Using
    End Sub

    Private Sub btnAvvia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAvvia.Click
        SalvaTabella()
        FlgSimulatore = True
        ' Elenco keeps the project's debug list so that Finally can restore it however the run
        ' ends.
        Dim Elenco As List(Of StrutturaVarDebug) = ElencoDebug
        Try
            ' If PathSys contains no backslash, Substring(0, -1) throws, and the Catch shows the
            ' message.
            ScriviSimulAsm(SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\")))
            MDIMain.SpegniDebugger(True)
            MDIMain.LanciaCompilazione()
            ' FlgOK is checked after the compile and again after the transfer. A failure at either
            ' point stops the run before the debugger opens.
            If Not FlgOK Then Exit Sub
            FlgRemote = My.Settings.SerRem
            FlgTxPages = True
            FlgTxPLC = True
            FlgTx = 5
            frmTrasmetti.ShowDialog()
            FlgRemote = False
            If Not FlgOK Then Exit Sub
            ' The debugger lists the simulated inputs before the project's debug variables and reads them from the terminal.
            ElencoDebug = ElencoInputSimul.Take(dgvSimul.RowCount).Select(Function(S) New StrutturaVarDebug With {.Indirizzo = S.Nome}).Concat(Elenco).ToList()
            AggiornaElencoDebug(MDIMain.dgvDebugger, 0)
            MDIMain.AccendiDebugger()
            frmDebug.ShowDialog()
            MDIMain.SpegniDebugger(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally also runs after the early Exit Sub lines. So in every case the simulator
            ' flag is cleared, the original debug list is restored and the debugger grid is
            ' refreshed.
            FlgSimulatore = False
            ElencoDebug = Elenco
            AggiornaElencoDebug(MDIMain.dgvDebugger, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the table in ElencoInputSimul without writing simul.asm or sending anything.
    ''' </summary>
    Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChiudi.Click
        SalvaTabella()
        Close()
    End Sub

End Class
