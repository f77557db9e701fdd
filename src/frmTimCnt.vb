' Edits one timer or counter element of a ladder diagram in a modal dialog, with FlgTimCnt
' choosing TIM or CNT throughout. Load reads the component at PosStartY/PosStartX from the network
' (SelectView = 2) or the function block and fills three rows: the element address, the preset
' value (a DATA address or a constant), and, for counters only, a reset operand. Each row has
' address, symbol and comment boxes kept in step by TextChanged handlers, and
' FlgChangeInd/FlgChangeSim stop those handlers from retriggering each other. OK validates the
' rows and then writes the same data into a 2x2 block of grid cells, numbered 1 to 4 by
' CasellaFunzione, growing the grid first if needed. Option Compare Text makes string = and <>
' comparisons case-insensitive, but it does not change Contains, StartsWith or dictionary lookups.
Option Compare Text
Option Strict On
Option Explicit On
Option Infer Off

Public Class frmTimCnt

    ''' <summary>
    ''' Component read from the grid in Load; it is the source for the initial field values and for
    ''' the Strumento check in VerificaStrumentoAttivo.
    ''' </summary>
    Private CompToCheck As StrutturaComponente
    ''' <summary>
    ''' Operand prefixes accepted for the counter reset operand; assigned in AggiornaTesti, so it
    ''' has no value until the form has loaded.
    ''' </summary>
    Private OpOK() As String

    ''' <summary>
    ''' True while Indirizzo_TextChanged writes symbol and comment boxes; while either flag is set,
    ''' both sync handlers return at once, so neither can feed the other.
    ''' </summary>
    Private FlgChangeInd As Boolean
    ''' <summary>
    ''' True while NomeSimb_TextChanged writes address and comment boxes; same guard role as
    ''' FlgChangeInd.
    ''' </summary>
    Private FlgChangeSim As Boolean

#Region "GESTIONE PULSANTI"

    ''' <summary>
    ''' Symbol renames from btnScriviSimb_Click are written to ElencoOperandi at once, so
    ''' AggiornaSimbolici still runs on cancel; the grid is left alone and FlgOK reports no change.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        If FlgChangeSimb Then AggiornaSimbolici()
        FlgOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a message and returns with nothing
    ''' written: grid position, element address, preset value, then (counters only) the reset
    ''' operand. Only after all of them pass are undo, clearing and writing done.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim X As Integer
        Dim Y As Integer
        ' Current grid sizes; they are read again after each column or row is added below.
        Dim MaxX As Integer = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
        Dim MaxY As Integer = If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)

        ' The element spans PosStart to PosStart+1 on both axes, so PosStartX = 98 uses columns 98
        ' and 99, the last of the 100 quoted in the message.
        If Not (PosStartX < 99 AndAlso PosStartY < 1999) Then
            MessageBox.Show(ResourcesLang(894) + vbNewLine + "Max Num Col.: " & CStr(100) + vbNewLine + "Max Num Row.: " & CStr(2000), ResourcesLang(572), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The key is prefix, Separatore and the number padded to two digits, so typing "5" looks
        ' up TIM + Separatore + "05".
        Dim StrTmp As String = If(FlgTimCnt, "TIM", "CNT") & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)
        ' The If(...) yields 1, and the check fails, when the key is unknown or the box is empty.
        If If(IdOperandi.ContainsKey(StrTmp) _
        AndAlso txtIndirizzo_0.Text <> String.Empty, 0, 1) <> 0 Then
            MessageBox.Show(If(FlgTimCnt, "TIM", "CNT") + " : " & ResourcesLang(753), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' DATA tab: the padded DATA address must exist. Constant tab: the text only has to be
        ' non-empty, because Controls_TextChanged has already clamped it to range.
        If TabValore.SelectedTab Is TabPageDATA Then
            StrTmp = "DATA" & Separatore & txtIndirizzo_1.Text.PadLeft(2, "0"c)
            If If(IdOperandi.ContainsKey(StrTmp) _
            AndAlso txtIndirizzo_1.Text <> String.Empty, 0, 1) <> 0 Then
                MessageBox.Show(ResourcesLang(262) + " : " & ResourcesLang(753), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If txtCostante.Text = String.Empty Then
                MessageBox.Show(ResourcesLang(766), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Reset operand: it must be a known operand, its prefix before Separatore must be in OpOK,
        ' and it must not be a DATA operand. The empty-text test comes before Substring, and
        ' AndAlso stops evaluation at the first false term.
        If Not FlgTimCnt Then
            If IdOperandi.ContainsKey(txtIndirizzo_2.Text.ToUpper) _
            AndAlso txtIndirizzo_2.Text <> String.Empty _
            AndAlso OpOK.Contains(txtIndirizzo_2.Text.ToUpper.Substring(0, txtIndirizzo_2.Text.IndexOf(Separatore))) _
            AndAlso Not txtIndirizzo_2.Text.ToUpper.Contains("DATA" & Separatore) Then
            Else
                MessageBox.Show(ResourcesLang(767), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Symbol renames made in this dialog are applied before the undo snapshot and the grid
        ' writes.
        If FlgChangeSimb Then AggiornaSimbolici()

        ' SalvaUndo and LiberaSpazio_4_Caselle are called before any cell below is modified.
        SalvaUndo(1, True)
        LiberaSpazio_4_Caselle()

        ' Counts the cells in the order visited (Y outer, X inner): (X0,Y0)=1, (X1,Y0)=2,
        ' (X0,Y1)=3, (X1,Y1)=4.
        Dim IndiceFunzione As Integer = 0
        For Y = 0 To 1
            For X = 0 To 1
                ' The check repeats for every cell, so a block starting in the last column or row
                ' adds the missing column or row before that cell is read, and then refreshes the
                ' bound.
                If PosStartX + X > MaxX - 1 Then MDIMain.CreaColonnaVuotaComponenti(MaxX, True) : MaxX = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
                If PosStartY + Y > MaxY - 1 Then MDIMain.CreaRigaVuotaComponenti(SelectView, MaxY, True) : MaxY = If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)

                Dim SingoloComp As StrutturaComponente

                If SelectView = 2 Then
                    SingoloComp = Network(IdNet).Componenti(PosStartY + Y)(PosStartX + X)
                Else
                    SingoloComp = FunctionBlock(IdFB).Componenti(PosStartY + Y)(PosStartX + X)
                End If

                ' All four data slots are reset in every cell. Every cell then gets the same
                ' address, symbol, comment and preset, and only CasellaFunzione differs.
                For k As Integer = 0 To 3
                    SingoloComp.Data(k) = String.Empty
                    SingoloComp.DecHex(k) = True
                    SingoloComp.ConSegno(k) = False
                    SingoloComp.Puntatore(k) = False
                Next

                With SingoloComp

                    .Indirizzo = If(FlgTimCnt, "TIM", "CNT") & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)
                    .Data(0) = txtNomeSimb_0.Text
                    .Commento = txtCommento_0.Text

                    If TabValore.SelectedTab Is TabPageDATA Then
                        .Data(1) = "DATA" & Separatore & txtIndirizzo_1.Text.PadLeft(2, "0"c)
                    Else
                        ' The sign is stored as a leading "-" only in signed mode with dudSegno at
                        ' index 1. Load reverses this by stripping the "-" and setting dudSegno
                        ' back to 1.
                        .Data(1) = If(rbConSegno.Checked And dudSegno.SelectedIndex = 1, "-", String.Empty) + txtCostante.Text
                        .DecHex(1) = rbDEC.Checked
                        .ConSegno(1) = rbConSegno.Checked
                    End If

                    ' Timers leave Data(2) empty after the reset loop above; only counters store
                    ' the reset operand.
                    If Not FlgTimCnt Then .Data(2) = txtIndirizzo_2.Text

                    .Incondizionato = False

                    .Mascherato = chkMascherato.Checked

                    ' Same as IndiceFunzione + 1: the cells get 1, 2, 3, 4 in visiting order.
                    Select Case IndiceFunzione
                        Case 0 : .CasellaFunzione = 1
                        Case 1 : .CasellaFunzione = 2
                        Case 2 : .CasellaFunzione = 3
                        Case 3 : .CasellaFunzione = 4
                    End Select

                    IndiceFunzione += 1
                End With

            Next
        Next
        ' FlgOK tells the caller that the grid was changed.
        FlgOK = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Escape and Enter run the Cancel and OK handlers directly. F1–F9 act on rows 0, 1 and 2 in
    ''' groups of three, and each call passes that row's button as sender because those handlers
    ''' read the row index from its Tag. F11 opens general help, and F12 opens a TIM or CNT topic
    ''' chosen by Terminale.LadderInterpretato.
    ''' </summary>
    Private Sub frmTimCnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnAnnulla_Click(sender, e)
            Case Keys.Enter
                btnOK_Click(sender, e)
            Case Keys.F1
                btnSfogliaDati_Click(btnSfogliaDati_0, e)
            Case Keys.F2
                btnScriviSimb_Click(btnScriviSimb_0, e)
            Case Keys.F3
                btnSalvaComm_Click(btnSalvaComm_0, e)
            Case Keys.F4
                btnSfogliaDati_Click(btnSfogliaDati_1, e)
            Case Keys.F5
                btnScriviSimb_Click(btnScriviSimb_1, e)
            Case Keys.F6
                btnSalvaComm_Click(btnSalvaComm_1, e)
            Case Keys.F7
                btnSfogliaDati_Click(btnSfogliaDati_2, e)
            Case Keys.F8
                btnScriviSimb_Click(btnScriviSimb_2, e)
            Case Keys.F9
                btnSalvaComm_Click(btnSalvaComm_2, e)
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ladderwindowsdetails.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case Keys.F12
                Try
                    If FlgTimCnt Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "TIM1.htm", "TIM.htm"))
                    Else
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "CNT1.htm", "CNT.htm"))
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

#End Region

#Region "EVENTI CONTROLLI DI OBJECT EDITOR"

    ''' <summary>
    ''' Changing the radix converts the current constant. Going to DEC parses the text as hex ("FF"
    ''' becomes "255"). Going to HEX passes the string to Hex, which reads it as a decimal number
    ''' ("255" becomes "FF"). The new text then goes through Controls_TextChanged for clamping.
    ''' </summary>
    Private Sub rbDEC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbDEC.CheckedChanged

        If txtCostante.Text <> String.Empty Then
            If rbDEC.Checked Then
                txtCostante.Text = Convert.ToInt32(txtCostante.Text, 16).ToString
            Else
                txtCostante.Text = Hex(txtCostante.Text)
            End If
        End If

        AggiornaTestoHelpConst()

    End Sub

    Private Sub rbConSegno_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbConSegno.CheckedChanged
        AggiornaTestoHelpConst()
    End Sub

    Private Sub dudSegno_SelectedItemChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dudSegno.SelectedItemChanged
        ' The signed maximum depends on the sign, so the constant is checked again.
        Controls_TextChanged(txtCostante, Nothing)
    End Sub

    ''' <summary>
    ''' Sets the range text for the constant: -32768..32767 when signed, 0..65535 otherwise. In hex
    ''' signed mode the minimum is shown as the fixed text "-7FFF". The constant is then clamped
    ''' again, so switching an unsigned 40000 to signed turns it into 32767.
    ''' </summary>
    Private Sub AggiornaTestoHelpConst()

        Dim MinVal As Long = If(rbConSegno.Checked, -32768, 0)
        Dim MaxVal As Long = If(rbConSegno.Checked, 32767, 65535)

        dudSegno.Visible = rbConSegno.Checked

        lblHelp.Text = ResourcesLang(773) & (If(MinVal < 0, If(rbDEC.Checked, MinVal.ToString, "-7FFF"), If(rbDEC.Checked, MinVal.ToString, Hex(MinVal).ToUpper))) + " " & ResourcesLang(468) & " " + If(rbDEC.Checked, MaxVal.ToString, Hex(MaxVal).ToUpper) & " : "
        lblHelp.Tag = MaxVal.ToString

        Controls_TextChanged(txtCostante, Nothing)

    End Sub

#End Region

#Region "COSTRUZIONE FINESTRA"

    ''' <summary>
    ''' Order matters here. CompToCheck must be read before the fields are filled, AggiornaTesti
    ''' must fill OpOK, and the handlers for txtIndirizzo_1 and txtCostante are attached before
    ''' values are loaded, so loaded values go through the same clamping as typed ones.
    ''' </summary>
    Private Sub frmTimCnt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = SceltaIconaForm()

        If SelectView = 2 Then
            CompToCheck = Network(IdNet).Componenti(PosStartY)(PosStartX)
        Else
            CompToCheck = FunctionBlock(IdFB).Componenti(PosStartY)(PosStartX)
        End If

        PulisciCampi()
        AggiornaTesti()
        SalvaSimboliciAttuali()
        SetupEventHandlersTimCnt()

        If FlgTimCnt Then
            lblTimCnt.Text = "TIM"
            GroupBoxReset.Visible = False
        Else
            lblTimCnt.Text = "CNT"
            GroupBoxReset.Visible = True
        End If

        lblAvviso.Visible = FlgTimCnt

        With CompToCheck
            .Incondizionato = False

            ' Setting the radio buttons raises their CheckedChanged handlers, which refresh the
            ' help label. txtCostante is still empty after PulisciCampi, so no radix conversion
            ' runs yet.
            rbDEC.Checked = .DecHex(1)
            rbHEX.Checked = Not .DecHex(1)
            rbConSegno.Checked = .ConSegno(1)
            rbSenzaSegno.Checked = Not .ConSegno(1)
            dudSegno.Visible = rbConSegno.Checked

            chkMascherato.Checked = .Mascherato

            ' And binds tighter than Or, so the address is cleared when its prefix does not match
            ' the mode or it is not a known operand.
            If FlgTimCnt And Not .Indirizzo.StartsWith("TIM") _
            Or Not FlgTimCnt And Not .Indirizzo.StartsWith("CNT") _
            Or Not IdOperandi.ContainsKey(.Indirizzo.ToUpper) Then
                txtIndirizzo_0.Text = String.Empty
                txtNomeSimb_0.Text = String.Empty
                txtCommento_0.Text = String.Empty
            Else
                ' Substring(4) skips the three-letter prefix and a one-character Separatore, so
                ' TIM + Separatore + "05" shows "05". Setting the text also raises
                ' Indirizzo_TextChanged.
                txtIndirizzo_0.Text = .Indirizzo.Substring(4)
                txtNomeSimb_0.Text = ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico
                txtCommento_0.Text = .Commento

                lblFunzionamento.Visible = True

                If FlgTimCnt Then
                    ' The timer's configured mode selects the description: values 0–2 map to
                    ' resource texts and anything else shows "Toggle". For counters, SetCounter's
                    ' Boolean picks between two texts.
                    Select Case Terminale.SetTimer(Convert.ToInt32(.Indirizzo.Substring(4)))
                        Case 0 : lblFunzionamento.Text = ResourcesLang(146)
                        Case 1 : lblFunzionamento.Text = ResourcesLang(147)
                        Case 2 : lblFunzionamento.Text = ResourcesLang(1340)
                        Case Else : lblFunzionamento.Text = "Toggle"
                    End Select
                Else
                    lblFunzionamento.Text = ResourcesLang(If(Terminale.SetCounter(Convert.ToInt32(.Indirizzo.Substring(4))), 148, 149))
                End If

            End If

            ' The preset is either a DATA address, shown on the DATA tab with the 5-character
            ' "DATA" + Separatore prefix stripped, or a constant with an optional leading "-" that
            ' sets dudSegno.
            If .Data(1) = String.Empty Then
                txtIndirizzo_1.Text = String.Empty
                txtNomeSimb_1.Text = String.Empty
                txtCommento_1.Text = String.Empty
                txtCostante.Text = String.Empty
            Else
                If .Data(1).Contains("DATA" & Separatore) Then
                    TabValore.SelectedTab = TabPageDATA
                    txtIndirizzo_1.Text = .Data(1).Substring(5)
                    txtNomeSimb_1.Text = ElencoOperandi(IdOperandi(.Data(1))).Simbolico
                    txtCommento_1.Text = ElencoOperandi(IdOperandi(.Data(1))).Commento
                Else
                    TabValore.SelectedTab = TabPageConst
                    If .Data(1).StartsWith("-") Then
                        dudSegno.SelectedIndex = 1
                        txtCostante.Text = .Data(1).Substring(1)
                    Else
                        dudSegno.SelectedIndex = 0
                        txtCostante.Text = .Data(1)
                    End If
                End If
            End If

            ' The reset operand is shown in full with its prefix, and only if it is a known
            ' operand.
            If Not IdOperandi.ContainsKey(.Data(2).ToUpper) Then
                txtIndirizzo_2.Text = String.Empty
                txtNomeSimb_2.Text = String.Empty
                txtCommento_2.Text = String.Empty
            Else
                txtIndirizzo_2.Text = .Data(2)
                txtNomeSimb_2.Text = ElencoOperandi(IdOperandi(.Data(2))).Simbolico
                txtCommento_2.Text = ElencoOperandi(IdOperandi(.Data(2))).Commento
            End If
        End With

    End Sub

#End Region

#Region "FUNZIONI"

    ''' <summary>
    ''' Besides the captions, this fills OpOK and lists the reset prefixes in lblReset. KEY is
    ''' hidden when there are no keys and the display is not graphic, LED and BLINK are hidden when
    ''' Leds is "NO", and INP is hidden when there are no inputs. Only the label is filtered; OpOK
    ''' keeps all six prefixes.
    ''' </summary>
    Private Sub AggiornaTesti()

        btnAnnulla.Text = ResourcesLang(10)
        btnSfogliaDati_0.Text = ResourcesLang(442) & " [F1]"
        btnSfogliaDati_1.Text = ResourcesLang(442) & " [F4]"
        btnSfogliaDati_2.Text = ResourcesLang(442) & " [F7]"
        btnScriviSimb_0.Text = ResourcesLang(669) & " [F2]"
        btnScriviSimb_1.Text = ResourcesLang(669) & " [F5]"
        btnScriviSimb_2.Text = ResourcesLang(669) & " [F8]"
        btnSalvaComm_0.Text = ResourcesLang(670) & " [F3]"
        btnSalvaComm_1.Text = ResourcesLang(670) & " [F6]"
        btnSalvaComm_2.Text = ResourcesLang(670) & " [F9]"
        lblIndirizzo_0.Text = ResourcesLang(272) & " : "
        lblIndirizzo_1.Text = ResourcesLang(272) & " : "
        lblIndirizzo_2.Text = ResourcesLang(272) & " : "
        lblSimbolico_0.Text = ResourcesLang(273) & " : "
        lblSimbolico_1.Text = ResourcesLang(273) & " : "
        lblSimbolico_2.Text = ResourcesLang(273) & " : "
        lblCommento_0.Text = ResourcesLang(387) & " : "
        lblCommento_1.Text = ResourcesLang(387) & " : "
        lblCommento_2.Text = ResourcesLang(387) & " : "
        chkMascherato.Text = ResourcesLang(667)
        lblCostante.Text = ResourcesLang(262) & " : "
        rbConSegno.Text = ResourcesLang(974)
        rbSenzaSegno.Text = ResourcesLang(975)
        lblAvviso.Text = ResourcesLang(978)
        TabValore.TabPages(0).Text = ResourcesLang(262) & " = DATA"
        TabValore.TabPages(1).Text = ResourcesLang(262) & " = " & ResourcesLang(774)
        lblDECHEX.Text = ResourcesLang(906) + " : "
        lblHelpF12.Text = ResourcesLang(1325)

        ' Initial range text for unsigned 0..65535; it is replaced once Load sets the radio
        ' buttons.
        lblHelp.Text = ResourcesLang(773) + " 0 " + ResourcesLang(468) + " " + If(rbDEC.Checked, CLng(65535).ToString, Hex(CLng(65535)).ToUpper) + " : "
        lblHelp.Tag = CLng(65535).ToString

        lblReset.Text = ResourcesLang(776) & ControlChars.CrLf
        Dim ArrayTmp() As String = {"INP", "FLAG", "SYS", "KEY", "LED", "BLINK"}
        OpOK = ArrayTmp

        Dim Show As Boolean

        For z As Integer = 0 To OpOK.Count - 1
            Show = True
            If Terminale.Key.Count = 0 And Not Terminale.Display.ToUpper = "GRAPHIC" And OpOK(z).Contains("KEY") Then Show = False
            If Terminale.Leds = "NO" And OpOK(z).Contains("LED") Then Show = False
            If Terminale.Leds = "NO" And OpOK(z).Contains("BLINK") Then Show = False
            If NumINP + NumExpINP <= 0 And OpOK(z).Contains("INP") Then Show = False

            If Show = True Then lblReset.Text += " " & OpOK(z) & " "
        Next

    End Sub

    ''' <summary>
    ''' True when CompToCheck's Strumento is 7 for a timer or 8 for a counter; on a mismatch it also
    ''' clears FlgOnLoad. CompToCheck is only assigned in frmTimCnt_Load.
    ''' </summary>
    Public Function VerificaStrumentoAttivo() As Boolean

        If FlgTimCnt Then
            If CompToCheck.Strumento <> 7 Then
                FlgOnLoad = False
                Return False
            End If
        Else
            If CompToCheck.Strumento <> 8 Then
                FlgOnLoad = False
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Clears the preset fields before Load decides which of them to fill.
    ''' </summary>
    Private Sub PulisciCampi()

        txtIndirizzo_1.Text = String.Empty
        txtCostante.Text = String.Empty
        txtNomeSimb_1.Text = String.Empty
        txtCommento_1.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Selecting all the text on click or focus lets a typed number replace the old one.
    ''' </summary>
    Private Sub txtIndirizzo_0_Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
         txtIndirizzo_0.Click, txtIndirizzo_0.GotFocus
        Dim KryptonTextTmp As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        KryptonTextTmp.SelectAll()
    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass untouched. Any other Alt, Ctrl or Shift combination is suppressed, so
    ''' Shift+digit symbols are blocked. Beyond that, only digits and the editing and navigation
    ''' keys listed get through.
    ''' </summary>
    Private Sub txtIndirizzo_0_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIndirizzo_0.KeyDown
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            Exit Sub
        ElseIf e.Alt Or e.Control Or e.Shift Then
            e.SuppressKeyPress = True
        End If

        If If((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse _
        e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse _
        e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right, 0, 1) <> 0 Then e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' The row index comes from the sender's Tag, so the address boxes must be tagged 0, 1 and 2 in
    ''' the same order as the symbol and comment arrays.
    ''' </summary>
    Private Sub Indirizzo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                txtIndirizzo_0.TextChanged, txtIndirizzo_1.TextChanged, txtIndirizzo_2.TextChanged
        ' Upper bound for the element number. For example, with NumTIM = 32, typing 40 becomes
        ' "31".
        Dim MaxVal As Integer = If(FlgTimCnt, NumTIM - 1, NumCNT - 1)
        If FlgChangeInd Or FlgChangeSim Then Exit Sub
        Dim KryptonTextMy As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Dim ArrayTxtSimb() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2}
        Dim ArrayTxtComm() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2}
        Dim StrTmp As String

        If KryptonTextMy.Name = "txtIndirizzo_0" Then
            Try
                lblFunzionamento.Visible = False
                ' An empty element address returns from inside the Try, so that row's symbol and
                ' comment are left as they were.
                If txtIndirizzo_0.Text = String.Empty Then Exit Sub
                ' Writing the clamped text raises this handler again before the flags below are
                ' set; the inner call handles the valid value, and then this call carries on.
                If Convert.ToInt32(txtIndirizzo_0.Text) < 0 Then txtIndirizzo_0.Text = "0"
                If Convert.ToInt32(txtIndirizzo_0.Text) > MaxVal Then txtIndirizzo_0.Text = MaxVal.ToString
                txtIndirizzo_0.Focus()
                lblFunzionamento.Visible = True
                If FlgTimCnt Then
                    Select Case Terminale.SetTimer(Convert.ToInt32(txtIndirizzo_0.Text))
                        Case 0 : lblFunzionamento.Text = ResourcesLang(146)
                        Case 1 : lblFunzionamento.Text = ResourcesLang(147)
                        Case 2 : lblFunzionamento.Text = ResourcesLang(1340)
                        Case Else : lblFunzionamento.Text = "Toggle"
                    End Select
                Else
                    lblFunzionamento.Text = ResourcesLang(If(Terminale.SetCounter(Convert.ToInt32(txtIndirizzo_0.Text)), 148, 149))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            StrTmp = If(FlgTimCnt, "TIM", "CNT") & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)
        ElseIf KryptonTextMy.Name = "txtIndirizzo_1" Then
            ' Row 1 holds only the DATA number; row 2 holds a full operand such as a prefix,
            ' Separatore and number.
            StrTmp = "DATA" & Separatore & KryptonTextMy.Text.PadLeft(2, "0"c)
        Else
            StrTmp = KryptonTextMy.Text
        End If

        ' Blocks NomeSimb_TextChanged while the symbol and comment boxes are written.
        FlgChangeInd = True
        If Not IdOperandi.ContainsKey(StrTmp.ToUpper) _
        Or KryptonTextMy.Text = String.Empty Then
            ArrayTxtSimb(CInt(KryptonTextMy.Tag)).Text = String.Empty
            ArrayTxtComm(CInt(KryptonTextMy.Tag)).Text = String.Empty
        Else
            Dim StartPos As Integer
            Dim LenPos As Integer
            ' Row 2 is rewritten in upper case to match the key. Setting Text resets the caret, so
            ' the selection is saved and restored.
            If KryptonTextMy.Name = "txtIndirizzo_2" Then
                StartPos = KryptonTextMy.SelectionStart
                LenPos = KryptonTextMy.SelectionLength
                KryptonTextMy.Text = StrTmp.ToUpper
                KryptonTextMy.Focus()
                KryptonTextMy.SelectionStart = StartPos
                KryptonTextMy.SelectionLength = LenPos
            End If
            ArrayTxtSimb(CInt(KryptonTextMy.Tag)).Text = ElencoOperandi(IdOperandi(StrTmp.ToUpper)).Simbolico
            ArrayTxtComm(CInt(KryptonTextMy.Tag)).Text = ElencoOperandi(IdOperandi(StrTmp.ToUpper)).Commento
        End If
        FlgChangeInd = False

    End Sub

    ''' <summary>
    ''' Typing a symbol first clears that row's address and comment. If the upper-cased symbol is a
    ''' known one, the matching address is filled in, and then the comment is looked up from the
    ''' resulting address.
    ''' </summary>
    Private Sub NomeSimb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                txtNomeSimb_0.TextChanged, txtNomeSimb_1.TextChanged, txtNomeSimb_2.TextChanged
        If FlgChangeInd Or FlgChangeSim Then Exit Sub
        Dim KryptonTextMy As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Dim ArrayTxtInd() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2}
        Dim ArrayTxtComm() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2}
        Dim ICmp As Integer

        FlgChangeSim = True
        ArrayTxtInd(CInt(KryptonTextMy.Tag)).Text = String.Empty
        ArrayTxtComm(CInt(KryptonTextMy.Tag)).Text = String.Empty

        If KryptonTextMy.Text <> String.Empty Then
            'SE ESISTE IL SIMBOLICO FORZA IL RELATIVO INDIRIZZO
            If IdSimbolico.ContainsValue(KryptonTextMy.Text.ToUpper) Then
                ' The position found among IdSimbolico's values is used directly as an index into
                ' ElencoOperandi.
                ICmp = Array.IndexOf(IdSimbolico.Values.ToArray, KryptonTextMy.Text.ToUpper)
                ' Rejects a symbol whose address has the wrong kind for this row, such as a FLAG
                ' symbol typed into the timer row; the row's address stays cleared.
                If Not ControllaOperandoSelezionato(ArrayTxtInd(CInt(KryptonTextMy.Tag)).Name, ElencoOperandi(ICmp).Indirizzo) Then
                    FlgChangeSim = False
                    Exit Sub
                Else
                    If ArrayTxtInd(CInt(KryptonTextMy.Tag)).Name <> "txtIndirizzo_2" Then
                        ' Rows 0 and 1 show only the part after Separatore, and row 2 shows the
                        ' whole address. FlgChangeSim makes Indirizzo_TextChanged ignore this
                        ' write.
                        ArrayTxtInd(CInt(KryptonTextMy.Tag)).Text = ElencoOperandi(ICmp).Indirizzo.Substring(ElencoOperandi(ICmp).Indirizzo.IndexOf(Separatore) + 1)
                    Else
                        ArrayTxtInd(CInt(KryptonTextMy.Tag)).Text = ElencoOperandi(ICmp).Indirizzo
                    End If
                    Dim StartPos As Integer = KryptonTextMy.SelectionStart
                    Dim LenPos As Integer = KryptonTextMy.SelectionLength
                    ' Replaces the typed symbol with the stored spelling and keeps the caret where
                    ' it was.
                    KryptonTextMy.Text = ElencoOperandi(ICmp).Simbolico
                    KryptonTextMy.Focus()
                    KryptonTextMy.SelectionStart = StartPos
                    KryptonTextMy.SelectionLength = LenPos
                End If
            End If
            Dim StrTmp As String
            If ArrayTxtInd(CInt(KryptonTextMy.Tag)).Name = "txtIndirizzo_0" Then
                ' The key is built from the box text without padding.
                StrTmp = If(FlgTimCnt, "TIM", "CNT") & Separatore & txtIndirizzo_0.Text
            ElseIf ArrayTxtInd(CInt(KryptonTextMy.Tag)).Name = "txtIndirizzo_1" Then
                StrTmp = "DATA" & Separatore & txtIndirizzo_1.Text
            Else
                StrTmp = ArrayTxtInd(CInt(KryptonTextMy.Tag)).Text
            End If
            If IdOperandi.ContainsKey(StrTmp) Then
                ArrayTxtComm(CInt(KryptonTextMy.Tag)).Text = ElencoOperandi(IdOperandi(StrTmp)).Commento
            End If
        End If
        FlgChangeSim = False
    End Sub

    ''' <summary>
    ''' Returns True when IndToCheck contains one of the row's allowed prefixes followed by
    ''' Separatore. This list for row 2 is wider than OpOK, which btnOK_Click checks afterwards.
    ''' </summary>
    Private Function ControllaOperandoSelezionato(ByVal NameTxt As String, ByVal IndToCheck As String) As Boolean

        Dim ArrayCheck() As String
        Select Case NameTxt
            Case "txtIndirizzo_0"
                Dim Valore() As String = {If(FlgTimCnt, "TIM", "CNT")}
                ArrayCheck = Valore
            Case "txtIndirizzo_1"
                Dim Valore() As String = {"DATA"}
                ArrayCheck = Valore
            Case Else
                Dim ValoreALT() As String = {"INP", "OUT", "TIM", "CNT", "FLAG", "RTF", "SYS", "FRZ", "KEY", "LED", "BLINK"}
                ArrayCheck = ValoreALT
        End Select

        For ICmp As Integer = 0 To ArrayCheck.Count - 1
            If IndToCheck.Contains(ArrayCheck(ICmp) & Separatore) Then Return True
        Next

        Return False

    End Function

    ''' <summary>
    ''' Passes the request to frmElenco through shared values (ObjElenco, IdElenco, Sel_Elenco) and
    ''' reads Sel_Elenco and FlgOK back after the modal dialog closes. ObjElenco takes OggettoLadder
    ''' when it is nonzero and CompToCheck.Strumento otherwise.
    ''' </summary>
    Private Sub btnSfogliaDati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                btnSfogliaDati_0.Click, btnSfogliaDati_1.Click, btnSfogliaDati_2.Click
        Dim ArrayInd() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2}
        Dim ArraySimb() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2}
        Dim ArrayComm() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2}

        Dim ButtonMy As ComponentFactory.Krypton.Toolkit.KryptonButton = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)

        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)

        IdElenco = ButtonMy.Tag.ToString

        frmElenco.SelezionaTipoDati(False)

        If (ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_0") Then
            Sel_Elenco = lblTimCnt.Text + Separatore + ArrayInd(CInt(ButtonMy.Tag)).Text
        ElseIf (ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_1") Then
            Sel_Elenco = "DATA" + Separatore + ArrayInd(CInt(ButtonMy.Tag)).Text
        Else
            Sel_Elenco = ArrayInd(CInt(ButtonMy.Tag)).Text
        End If

        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        If FlgOK Then
            If ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_2" Then
                ArrayInd(CInt(ButtonMy.Tag)).Text = Sel_Elenco
            Else
                ' Rows 0 and 1 keep only the text after Separatore.
                ArrayInd(CInt(ButtonMy.Tag)).Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            End If
            ' Sel_Elenco is used as an IdOperandi key without a check, so after FlgOK it must be a
            ' known operand.
            ArraySimb(CInt(ButtonMy.Tag)).Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Simbolico
            ArrayComm(CInt(ButtonMy.Tag)).Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento
        End If

        ' FlgOK is shared with this dialog's own result, so it is cleared after being read.
        FlgOK = False

    End Sub

    ''' <summary>
    ''' Renames the symbol of the row's operand. The operand must exist and Terminale.Flg_Block_Simb
    ''' must be off; the new name comes from frmRichiesta through Risposta and must pass
    ''' CheckSimbolico.
    ''' </summary>
    Private Sub btnScriviSimb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                        btnScriviSimb_0.Click, btnScriviSimb_1.Click, btnScriviSimb_2.Click
        Dim ButtonMy As ComponentFactory.Krypton.Toolkit.KryptonButton = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
        Dim ArrayInd() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2}
        Dim ArraySimb() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2}
        Dim StrTmp As String
        If (ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_0") Then
            StrTmp = If(FlgTimCnt, "TIM", "CNT") & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)
        ElseIf (ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_1") Then
            StrTmp = "DATA" & Separatore & txtIndirizzo_1.Text.PadLeft(2, "0"c)
        Else
            StrTmp = ArrayInd(CInt(ButtonMy.Tag)).Text
        End If

        If Not IdOperandi.ContainsKey(StrTmp.ToUpper) _
        Or ArrayInd(CInt(ButtonMy.Tag)).Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim StrOK As Boolean = False
        Dim StrTmp2 As String

        ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & StrTmp & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(StrTmp.ToUpper)).Simbolico
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()

        StrTmp2 = Risposta

        ' Risposta is also cut to 12 characters, matching the prompt's MaxLength.
        If StrTmp2.Length > 12 Then StrTmp2 = StrTmp2.Substring(0, 12)

        If Not CheckSimbolico(StrTmp2, StrTmp.ToUpper) Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            StrTmp2 = String.Empty
        Else
            ' ElencoOperandi keeps the spelling as typed and IdSimbolico the upper-case form, both
            ' written between the two SalvaUndo(3, ...) calls. FlgChangeSimb makes OK and Cancel
            ' run AggiornaSimbolici.
            SalvaUndo(3, True)
            ElencoOperandi(IdOperandi(StrTmp.ToUpper)).Simbolico = StrTmp2
            IdSimbolico(IdOperandi(StrTmp.ToUpper)) = StrTmp2.ToUpper
            SalvaUndo(3, False)
            ArraySimb(CInt(ButtonMy.Tag)).Text = StrTmp2
            FlgChangeSimb = True
        End If

    End Sub

    ''' <summary>
    ''' Saves the row's comment text into ElencoOperandi after a Yes/No confirmation. The OK button
    ''' only copies txtCommento_0 into the component, so this is the path that changes an operand's
    ''' stored comment.
    ''' </summary>
    Private Sub btnSalvaComm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                        btnSalvaComm_0.Click, btnSalvaComm_1.Click, btnSalvaComm_2.Click
        Dim ButtonMy As ComponentFactory.Krypton.Toolkit.KryptonButton = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
        Dim ArrayInd() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2}
        Dim ArrayComm() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2}

        Dim StrTmp As String
        If (ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_0") Then
            StrTmp = If(FlgTimCnt, "TIM", "CNT") & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)
        ElseIf (ArrayInd(CInt(ButtonMy.Tag)).Name = "txtIndirizzo_1") Then
            StrTmp = "DATA" & Separatore & txtIndirizzo_1.Text.PadLeft(2, "0"c)
        Else
            StrTmp = ArrayInd(CInt(ButtonMy.Tag)).Text
        End If

        If Not IdOperandi.ContainsKey(StrTmp.ToUpper) _
        Or ArrayInd(CInt(ButtonMy.Tag)).Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The message reads: prompt text, the upper-case operand key and " ?", then the
            ' comment in brackets on a new line.
            Dim FileDati(5) As String
            FileDati(0) = ResourcesLang(757)
            FileDati(1) = " "
            FileDati(2) = StrTmp.ToUpper
            FileDati(3) = " ?" & vbNewLine & "["
            FileDati(4) = ArrayComm(CInt(ButtonMy.Tag)).Text
            FileDati(5) = "]"

            If MessageBox.Show(String.Concat(FileDati), ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                SalvaUndo(3, True)
                ElencoOperandi(IdOperandi(StrTmp.ToUpper)).Commento = ArrayComm(CInt(ButtonMy.Tag)).Text
                SalvaUndo(3, False)
            End If
        End If

    End Sub

#End Region

#Region "GESTIONE TXT DATA E COSTANTE"

    ''' <summary>
    ''' Attaches the shared handlers with AddHandler; Load calls this once, and each further call
    ''' would attach them again.
    ''' </summary>
    Private Sub SetupEventHandlersTimCnt()

        AggiungiEventiTextBox(txtIndirizzo_1)
        AggiungiEventiTextBox(txtCostante)

    End Sub

    Private Sub AggiungiEventiTextBox(ByVal TmpText As ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        'EVENTI COMUNI
        AddHandler TmpText.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler TmpText.TextChanged, AddressOf Controls_TextChanged
        AddHandler TmpText.KeyDown, AddressOf Controls_KeyDown

    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass untouched, and other Alt or Ctrl combinations are suppressed. Shift
    ''' is not blocked here, so A–F can be typed in upper case for a hex constant. DATA addresses
    ''' and decimal constants accept digits and editing keys only.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim TxtTmp As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            Exit Sub
        ElseIf e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If

        If Not rbDEC.Checked And TxtTmp.Name = "txtCostante" Then
            If If(((e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.F) OrElse
            (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse
            (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse
            e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse
            e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse
            e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right), 0, 1) <> 0 Then
                e.SuppressKeyPress = True
            End If
        Else
            If If(((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse
            (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse
            e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse
            e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse
            e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right), 0, 1) <> 0 Then
                e.SuppressKeyPress = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clamps txtCostante and txtIndirizzo_1 after each change; writing the clamped text raises
    ''' this handler again with the in-range value.
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TextTemp As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' The constant is clamped to 32767 in signed mode (32768 with the "-" sign, for -32768) and
        ' 65535 otherwise; the DATA address to NumDATA - 1.
        Dim TmpMaxVal As Integer = If(TextTemp.Name = "txtIndirizzo_1", NumDATA - 1, If(rbConSegno.Checked, If(dudSegno.SelectedIndex = 1, 32768, 32767), 65535))
        Dim Num As Integer

        Dim NewText As String = TextTemp.Text
        Try
            If NewText = String.Empty Then Exit Sub
            ' A hex constant is parsed as base 16 before the range checks, so a signed "8000"
            ' reads as 32768.
            If TextTemp.Name = "txtCostante" And Not rbDEC.Checked Then
                Num = Convert.ToInt32(TextTemp.Text, 16)
                NewText = Num.ToString
            End If
            ' Eight hex digits with the top bit set, such as "FFFFFFFF", parse as a negative Int32
            ' and are replaced by "0".
            If Convert.ToInt32(NewText) < 0 Then TextTemp.Text = "0"
            If Convert.ToInt32(NewText) > TmpMaxVal Then
                TextTemp.Text = TmpMaxVal.ToString
                ' In hex mode the maximum is written back in hex: an unsigned "10000" (65536)
                ' becomes "FFFF", and a signed "8000" becomes "7FFF".
                If TextTemp.Name = "txtCostante" And Not rbDEC.Checked Then TextTemp.Text = Hex(TmpMaxVal)
            End If
            TextTemp.Focus()
        Catch ex As Exception
            ' Text that cannot be converted, such as too many digits for Int32, is reported and
            ' left in the box.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
