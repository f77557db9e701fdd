Option Compare Text

' Register read/write frames of the online debugger, its log file and the events of the debugger window.
Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private UltimaRigaLog As String

    ''' <summary>
    ''' Reads one word (WORD_WIDE) or two (LONG_WIDE) at a word address (decimal, as CheckIdVarFromAddress
    ''' gives it, or a DATA operand, which it returns unchanged on terminals without PLC): frame STX "00d"
    ''' addr(hex, at least 4 digits: RTF words from 1000000 take 5) count(2 hex) CK ETX, reply STX + 4 hex
    ''' digits per word + CK ETX. Returns the hex digits, or "Read Error" on a NAK (0x0F), a short or a
    ''' non-hex reply.
    ''' </summary>
    Public Function ReadAddress(ByVal Indirizzo As String, ByVal Dimensione As String) As String
        Dim Addr As Integer = NumeroIndirizzo(Indirizzo)
        If Addr < 0 Then Return "Read Error"
        Dim NumWord As Integer = If(Dimensione = "LONG_WIDE", 2, 1)
        Dim Cmd As String = "00d" & Hex(Addr).PadLeft(4, "0"c) & NumWord.ToString("X2")
        Dim Risp As String = SendString(Convert.ToChar(STX) & Cmd & CalcolaCheck(Cmd) & Convert.ToChar(ETX))
        Dim Inizio As Integer = Risp.IndexOf(Convert.ToChar(STX)) + 1
        FlgErrorDebug = Risp.Contains(Convert.ToChar(&HF)) OrElse Inizio = 0 OrElse Risp.Length < Inizio + NumWord * 4 + 3 OrElse
                        Not Long.TryParse(Risp.Substring(Inizio, NumWord * 4), Globalization.NumberStyles.HexNumber, Nothing, 0L)
        Return If(FlgErrorDebug, "Read Error", Risp.Substring(Inizio, NumWord * 4))
    End Function

    ''' <summary>Word address of a decimal address or of a DATA operand ("DATA_05", "DATA.124"); -1 for anything else.</summary>
    Private Function NumeroIndirizzo(ByVal Indirizzo As String) As Integer
        Dim Addr As Integer
        If Integer.TryParse(Indirizzo, Addr) Then Return Addr
        Dim M As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(Indirizzo, "^DATA\D(\d+)$")
        Return If(M.Success, CInt(M.Groups(1).Value), -1)
    End Function

    ''' <summary>
    ''' Writes Valore into the operand of a debug row, resolved as the read resolves it: frame STX "00D"
    ''' addr value(4 hex per word) EOT CK ETX, answered by ACK. A bit operand (FLAG/INP/OUT/SYS/TIM/CNT/RTF
    ''' and its bit number) sets or clears its bit in the word read first, as WriteINPSimulator does.
    ''' </summary>
    Public Sub WriteAddress(ByVal Indirizzo As String, ByVal Dimensione As String, ByVal Valore As Long)
        Dim Addr As Integer = NumeroIndirizzo(Indirizzo)
        If Addr < 0 Then Addr = NumeroIndirizzo(CheckIdVarFromAddress(Indirizzo))
        If Addr < 0 Then Throw New ArgumentException(ResourcesLang(1048) & " : " & Indirizzo)
        Dim Sep As Integer = Indirizzo.IndexOf(Separatore)
        If Sep > 0 AndAlso {"FLAG", "INP", "OUT", "SYS", "TIM", "CNT", "RTF"}.Contains(Indirizzo.Substring(0, Sep).ToUpper) Then
            Dim Letta As String = ReadAddress(Addr.ToString, "WORD_WIDE")
            If FlgErrorDebug Then Exit Sub
            Dim Maschera As Long = 1L << (CInt(Indirizzo.Substring(Sep + 1)) Mod 16)
            Dim Parola As Long = Convert.ToInt64(Letta, 16)
            ScriviParola(Addr, Hex(If(Valore <> 0, Parola Or Maschera, Parola And Not Maschera)).PadLeft(4, "0"c))
        Else
            Dim NumWord As Integer = If(Dimensione = "LONG_WIDE", 2, 1)
            ScriviParola(Addr, Hex(Valore And If(NumWord = 2, &HFFFFFFFFL, &HFFFFL)).PadLeft(NumWord * 4, "0"c))
        End If
    End Sub

    ''' <summary>
    ''' Sets (Valore &lt;&gt; 0) or clears a simulated input "INP_nn" in the terminal's input words,
    ''' where the simulator compiled into the PLC reads it.
    ''' </summary>
    Public Sub WriteINPSimulator(ByVal Indirizzo As String, ByVal Valore As Long)
        Dim Num As Integer = CInt(Indirizzo.Substring(4))
        Dim Parola As Long = Convert.ToInt64(ReadAddress((INP_ADDR + Num \ 16).ToString, "WORD_WIDE"), 16)
        Dim Maschera As Long = 1L << (Num Mod 16)
        Parola = If(Valore <> 0, Parola Or Maschera, Parola And Not Maschera)
        ScriviParola(INP_ADDR + Num \ 16, Hex(Parola).PadLeft(4, "0"c))
    End Sub

    Private Sub ScriviParola(ByVal Addr As Integer, ByVal ValoreHex As String)
        Dim Cmd As String = "00D" & Hex(Addr).PadLeft(4, "0"c) & ValoreHex & Convert.ToChar(EOT)
        FlgErrorDebug = Not SendString(Convert.ToChar(STX) & Cmd & CalcolaCheck(Cmd) & Convert.ToChar(ETX)).Contains(Convert.ToChar(ACK))
    End Sub

    ''' <summary>
    ''' With "write log file" on, appends to My.Settings.PathFileLog a line with the time and the
    ''' values shown, whenever they change (header line with the addresses when the file is opened).
    ''' </summary>
    Public Sub ScriviFileLog()
        If Not FlgScriviFileLog OrElse Not FlgStartDebug Then Exit Sub
        Dim Riga As String = String.Join(",", ValueDATA)
        If DebugWriter Is Nothing OrElse DebugWriter.BaseStream Is Nothing Then
            DebugWriter = New IO.StreamWriter(My.Settings.PathFileLog, True) With {.AutoFlush = True}
            DebugWriter.WriteLine("TIME," & String.Join(",", ElencoDebug.Select(Function(V) V.Indirizzo)))
        ElseIf Riga = UltimaRigaLog Then
            Exit Sub
        End If
        DebugWriter.WriteLine(Now.ToString("dd/MM/yyyy HH:mm:ss") & "," & Riga)
        UltimaRigaLog = Riga
    End Sub

    Public Sub AccendiDebugger()
        MDIMain.AccendiDebugger()
        If FlgStartDebug Then
            TimerDebug.Enabled = True
            rbDebugON.Checked = True
        Else
            SpegniDebugger()
        End If
    End Sub

    Public Sub SpegniDebugger()
        MDIMain.SpegniDebugger(False)
        TimerDebug.Enabled = False
        rbDebugOFF.Checked = True
        SplitContainerDebugger.Panel2.StateCommon.Color1 = Color.Transparent
        PanelSerRem.StateCommon.Color1 = Color.Transparent
        For i As Integer = 0 To dgvDebugger.RowCount - 1
            dgvDebugger.Item(5, i).Value = String.Empty
            dgvDebugger.Item(5, i).Style.BackColor = Color.Gold
        Next
        If MessaggioDebug <> String.Empty Then
            MessageBox.Show(MessaggioDebug, TitoloDebug, MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessaggioDebug = String.Empty
            TitoloDebug = String.Empty
        End If
    End Sub

    Private Sub frmDebug_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' F2 switches the debugger on and off, as lblKeyOnOff shows.
        If e.KeyCode <> Keys.F2 Then Exit Sub
        If FlgStartDebug Then SpegniDebugger() Else AccendiDebugger()
        e.Handled = True
    End Sub

    Private Sub rbDebugON_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDebugON.Click
        AccendiDebugger()
    End Sub

    Private Sub rbDebugOFF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDebugOFF.Click
        SpegniDebugger()
    End Sub

    Private Sub btnDownloadLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownloadLog.Click
        ScaricaFileLog(False, False)
    End Sub

    ''' <summary>Fills the list with 170 DATA starting from the one the user asks for.</summary>
    Private Sub btnDataDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDataDefault.Click
        ImgBackRichiesta = 24
        frmRichiesta.Text = btnDataDefault.Text
        frmRichiesta.lblRichiesta.Text = btnDataDefault.Text & " " & btnDataDefault.Values.ExtraText & " : DATA"
        frmRichiesta.txtRisposta.Text = "1000"
        frmRichiesta.txtRisposta.MaxLength = 5
        frmRichiesta.ShowDialog()
        If Risposta = String.Empty Then Exit Sub
        Dim Attivo As Boolean = FlgStartDebug
        If Attivo Then SpegniDebugger()
        ImpostaDataDebuggerIniziali(CInt(Risposta))
        AggiornaElencoDebug(dgvDebugger, 0)
        AggiornaElencoDebug(MDIMain.dgvDebugger, 0)
        If Attivo Then AccendiDebugger()
    End Sub

    ''' <summary>Writes into each DATA of the list after the first the first one's value plus its distance.</summary>
    Private Sub btnCopiaPrimoData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopiaPrimoData.Click
        If ElencoDebug.Count < 2 Then Exit Sub
        Dim Attivo As Boolean = FlgStartDebug
        If Attivo Then SpegniDebugger()
        Try
            FlgTx = 4 : FlgRemote = rbRemoto.Checked
            OpenSerRemPort()
            Dim Primo As Long = Convert.ToInt64(ReadAddress(CheckIdVarFromAddress(ElencoDebug(0).Indirizzo), ElencoDebug(0).Dimensione), 16)
            For i As Integer = 1 To ElencoDebug.Count - 1
                WriteAddress(ElencoDebug(i).Indirizzo, ElencoDebug(i).Dimensione, Primo + i)
                If FlgErrorDebug Then Throw New ApplicationException("NACK : " & ElencoDebug(i).Indirizzo)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ChiudiCom()
            If Attivo Then AccendiDebugger()
        End Try
    End Sub

End Class
