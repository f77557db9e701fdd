Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Ladder jobs (jobs.md 29-36): networks drawn with the ladder tools, check, instruction list, export/import,
''' function blocks, rows and masking, run in a new project for a terminal with PLC.</summary>
Public Class Ladder
    Private Shared ReadOnly Property M As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    ' ---- helpers (child side) ----
    Private Shared Indirizzo As String
    ''' <summary>Answer of frmRichiesta/frmGoTo; Conferma: YesNo boxes get Yes; Azione: what the user does in a dialog of its own.</summary>
    Private Shared Risposta As String, Conferma As Boolean, Azione As Action(Of Form)
    ''' <summary>The contact dialog picks rising edge.</summary>
    Private Shared Salita As Boolean
    Private Shared FileSub As String = Path.Combine(Path.GetTempPath(), "lp_ladder_" & Guid.NewGuid().ToString("N") & ".sub")

    Private Shared Function Tutti(C As Control) As IEnumerable(Of Control)
        Return C.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function

    ''' <summary>New project for Terminale, main window made large (as a user maximises it), ladder view; the
    ''' component dialogs are answered with the operand in Indirizzo, a timer with preset 100, the FB call with INP_03/OUT_03.</summary>
    Private Shared Sub Prepara(Terminale As String, Lavoro As Action)
        Programma.NuovoProgetto(Terminale)
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               M.Bounds = New Drawing.Rectangle(0, 0, 1280, 1000)
                               LogicPaint.Funzioni_Programma.PagineAllarmiPLC(2)
                               Application.DoEvents()
                               Lavoro()
                           End Sub
    End Sub

    Private Shared Function Rispondi(F As Form) As Boolean
        Select Case True
            Case TypeOf F Is LogicPaint.FrmInsertComp
                Dim I = DirectCast(F, LogicPaint.FrmInsertComp)
                I.TabIndirizzo.SelectedTab = I.TabPageOther
                I.txtIndirizzo.Text = Indirizzo
                If Salita Then I.rbSalita.Checked = True
                I.btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmTimCnt
                Dim T = DirectCast(F, LogicPaint.frmTimCnt)
                T.txtIndirizzo_0.Text = "1"
                T.TabValore.SelectedTab = T.TabPageConst
                T.txtCostante.Text = "100"
                T.btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmSceltaFB
                DirectCast(F, LogicPaint.frmSceltaFB).cmbElencoFB.SelectedIndex = 0
                DirectCast(F, LogicPaint.frmSceltaFB).btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmParametroFB
                Dim P = DirectCast(F, LogicPaint.frmParametroFB)
                P.TabDato_0.SelectedTab = P.TabOperand_0
                P.txtIndirizzo.Text = If(FunctionBlock(IdFBInsert).ElencoVarFB(IdVarFBIns).Tipo = "INPUT", "INP_03", "OUT_03")
                P.btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmRichiesta
                DirectCast(F, LogicPaint.frmRichiesta).txtRisposta.Text = Risposta
                DirectCast(F, LogicPaint.frmRichiesta).btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmGoTo
                DirectCast(F, LogicPaint.frmGoTo).txtNumRiga.Text = Risposta
                DirectCast(F, LogicPaint.frmGoTo).btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmImpostazioniNetwork
                Dim I = DirectCast(F, LogicPaint.frmImpostazioniNetwork)
                I.txtTitolo.Text = "Avvio" : I.txtCommento.Text = "Motore"
                I.btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmGestioneNetwork OrElse TypeOf F Is LogicPaint.frmTabelleMOVT OrElse TypeOf F Is LogicPaint.frmFunzione : Azione(F)
            Case Conferma AndAlso F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
                F.DialogResult = DialogResult.Yes
            Case TypeOf F Is LogicPaint.frmEsportaNet : DirectCast(F, LogicPaint.frmEsportaNet).btnOK.PerformClick()
            Case TypeOf F Is LogicPaint.frmImportaNet : DirectCast(F, LogicPaint.frmImportaNet).btnOK.PerformClick()
            Case F.GetType() Is GetType(Form) AndAlso Tutti(F).OfType(Of TextBox).Any()
                ' InputBox: the name of a new function-block variable
                Tutti(F).OfType(Of TextBox).First().Text = If(M.rbOut.Checked, "USCITA", "INGRESSO")
                Tutti(F).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
            Case F.GetType().FullName.StartsWith("System.Windows.Forms.") AndAlso F.AcceptButton IsNot Nothing AndAlso Tutti(F).OfType(Of ComboBox).Any()
                ' file dialog: the name of the .sub file
                Tutti(F).OfType(Of ComboBox).Last(Function(x) x.GetType() Is GetType(ComboBox)).Text = FileSub
                F.AcceptButton.PerformClick()
            Case Else : Return False
        End Select
        F.Tag = Nothing ' the program reuses its dialogs: let the next opening be answered too
        Return True
    End Function

    ''' <summary>A left click of the mouse on cell r, c of the ladder grid (Evento "OnMouseMove": the mouse dragged there).</summary>
    Private Shared Sub Clicca(r As Integer, c As Integer, Optional Evento As String = "OnMouseDown")
        Dim g = M.dgvNetwork
        Dim x = g.RowHeadersWidth + c * CInt(60 * nZoom) + 10 - g.HorizontalScrollingOffset
        Dim y = g.ColumnHeadersHeight + r * CInt(30 * nZoom) + 10 - g.VerticalScrollingOffset
        g.GetType().GetMethod(Evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>Picks a tool of the ladder toolbar and clicks cell r, c; Operando answers the component dialog.</summary>
    Private Shared Sub Metti(Tool As ToolStripButton, r As Integer, c As Integer, Optional Operando As String = "")
        Indirizzo = Operando.Replace(".", Separatore)
        Tool.PerformClick()
        Clicca(r, c)
        Application.DoEvents()
    End Sub

    ''' <summary>The network of the jobs: INP_00 -- OUT_00 on row 0, INP_01 into timer TIM_01 (preset 100) on rows 2-3.</summary>
    Private Shared Sub Rete()
        Metti(M.tsbContAperto, 0, 0, "INP.00")
        Metti(M.tsbHBar, 0, 1) : Metti(M.tsbHBar, 0, 2)
        Metti(M.tsbUscita, 0, 3, "OUT.00")
        Metti(M.tsbContAperto, 2, 0, "INP.01")
        Metti(M.tsbTimer, 2, 1)
        M.tsbCursore.PerformClick()
    End Sub

    ''' <summary>The used cells of Network(n): "r,c:tool/BitMap/place/address/Data(1)".</summary>
    Private Shared Function Celle(n As Integer) As String
        Dim s As New List(Of String)
        With Network(n)
            For r = 0 To .Dimensione_Y - 1
                For c = 0 To .Dimensione_X - 1
                    Dim k = .Componenti(r)(c)
                    If k.Strumento > 0 Then s.Add($"{r},{c}:{k.Strumento}/{k.BitMap}/{k.CasellaFunzione}/{k.Indirizzo}/{k.Data(1)}")
                Next
            Next
        End With
        Return String.Join(" ", s)
    End Function

    Private Shared Function Istruzioni() As String
        Return String.Join(";", Elenco_Istruzioni.Where(Function(i) Not i.StartsWith(";")).Select(Function(i) System.Text.RegularExpressions.Regex.Replace(i.Trim, "\s+", " ")))
    End Function

    Private Const RETE_CELLE As String = "0,0:1/2/0/INP_00/ 0,1:5/30/0// 0,2:5/30/0// 0,3:3/16/0/OUT_00/ 2,0:1/2/0/INP_01/ " &
        "2,1:7/43/1/TIM_01/100 2,2:7/47/2/TIM_01/100 3,1:7/42/3/TIM_01/100 3,2:7/46/4/TIM_01/100"

    ' ---- jobs ----

    ''' <summary>Contact, bars, coil and timer go to the clicked cells and the grid shows their drawn cell.</summary>
    <Fact>
    Public Sub ReteDisegnataDoveIlCursore()
        Dim R = Programma.Esegui(AddressOf ScenarioDisegno)
        Assert.Equal(RETE_CELLE, R("celle"))
        Assert.Equal("True|True", R("griglia"))
    End Sub

    Public Shared Sub ScenarioDisegno()
        Prepara("GTS_240", Sub()
                               Rete()
                               Programma.Ris("celle", Celle(IdNet))
                               Programma.Ris("griglia", (M.dgvNetwork(0, 0).Value Is Network(IdNet).Componenti(0)(0).CompImage AndAlso M.dgvNetwork(0, 0).Value IsNot Nothing) & "|" &
                                             (M.dgvNetwork(2, 3).Value Is Network(IdNet).Componenti(3)(2).CompImage))
                           End Sub)
    End Sub

    ''' <summary>The delete tool on any cell of a timer empties its four cells; on a bar it empties that cell.</summary>
    <Fact>
    Public Sub CancellaLiberaLeCelle()
        Dim R = Programma.Esegui(AddressOf ScenarioCancella)
        Assert.Equal("0,0:1/2/0/INP_00/ 0,2:5/30/0// 0,3:3/16/0/OUT_00/ 2,0:1/2/0/INP_01/", R("celle"))
    End Sub

    Public Shared Sub ScenarioCancella()
        Prepara("GTS_240", Sub()
                               Rete()
                               Metti(M.tsbElimina, 3, 2)
                               Metti(M.tsbElimina, 0, 1)
                               Programma.Ris("celle", Celle(IdNet))
                           End Sub)
    End Sub

    ''' <summary>With the cursor tool a plain click selects just the clicked cell, after a timer's 2x2 block as
    ''' after one cell; a drag selects the rectangle.</summary>
    <Fact>
    Public Sub ClicDelCursoreSelezionaUnaCella()
        Dim R = Programma.Esegui(AddressOf ScenarioClicCursore)
        Assert.Equal("1 0,0 1x1|1 5,5 1x1|6 5,3 2x3", R("dopo blocco") & "|" & R("poi") & "|" & R("trascinato"))
    End Sub

    Public Shared Sub ScenarioClicCursore()
        Prepara("GTS_240", Sub()
                               Dim Cursore = Function() M.dgvNetwork.SelectedCells.Count & " " & CursoreLadder.Row & "," & CursoreLadder.Col & " " & CursoreLadder.DimRow & "x" & CursoreLadder.DimCol
                               Metti(M.tsbContAperto, 0, 0, "INP.00")
                               Metti(M.tsbTimer, 2, 2)
                               M.tsbCursore.PerformClick()
                               Clicca(0, 0)
                               Programma.Ris("dopo blocco", Cursore())
                               Clicca(5, 5)
                               Programma.Ris("poi", Cursore())
                               Clicca(6, 4, "OnMouseMove") : Clicca(6, 3, "OnMouseMove")
                               Programma.Ris("trascinato", Cursore())
                           End Sub)
    End Sub

    ''' <summary>The check passes on the network, then names the row and column of a coil with no contact.</summary>
    <Fact>
    Public Sub ControlloReteENomeDelGuasto()
        Dim R = Programma.Esegui(AddressOf ScenarioControllo)
        Assert.Equal("Nessun errore trovato!", R("primo"))
        Assert.Contains("componente non collegato - Riga : 4 - Colonna : 3", R("secondo"))
    End Sub

    Public Shared Sub ScenarioControllo()
        Prepara("GTS_240", Sub()
                               Rete()
                               M.tsbCheckErrori.PerformClick()
                               Programma.Ris("primo", Programma.Visti.Last())
                               Metti(M.tsbUscita, 4, 3, "OUT.01")
                               M.tsbCursore.PerformClick()
                               M.tsbCheckErrori.PerformClick()
                               Programma.Ris("secondo", Programma.Visti.Last())
                           End Sub)
    End Sub

    ''' <summary>The instruction list shows what the network compiles to.</summary>
    <Fact>
    Public Sub ListaIstruzioniDellaRete()
        Dim R = Programma.Esegui(AddressOf ScenarioLista)
        Assert.StartsWith("LD INP_00;OUT OUT_00;LD INP_01;TIM 1,#100;END;", R("il"))
        Assert.Equal("True", R("finestra"))
    End Sub

    Public Shared Sub ScenarioLista()
        Prepara("GTS_240", Sub()
                              Rete()
                              M.tsbListaIstruzioni.PerformClick()
                              Programma.Ris("il", Istruzioni())
                              Dim F = LogicPaint.My.MyProject.Forms.frmIstruzioni
                              Programma.Ris("finestra", F.Visible AndAlso F.dgvIstruzioni.RowCount = Elenco_Istruzioni.Count)
                          End Sub)
    End Sub

    ''' <summary>A network exported to a .sub file and imported again comes back with the same cells, at the end
    ''' and then before Net.0, where the networks after it are renamed to their new places.</summary>
    <Fact>
    Public Sub EsportaImportaStesseCelle()
        Dim R = Programma.Esegui(AddressOf ScenarioEsportaImporta)
        Assert.Equal("4", R("reti"))
        Assert.Equal(RETE_CELLE, R("importata"))
        Assert.Equal("Net.0,Net.1,Net.2,Net.3,Net.4|" & RETE_CELLE, R("prima"))
    End Sub

    Public Shared Sub ScenarioEsportaImporta()
        Prepara("GTS_240", Sub()
                               Rete()
                               LogicPaint.My.MyProject.Forms.frmEsportaNet.ShowDialog()
                               LogicPaint.My.MyProject.Forms.frmImportaNet.ShowDialog()
                               Programma.Ris("reti", Network.Count)
                               Programma.Ris("importata", Celle(Network.Count - 1))
                               LogicPaint.My.MyProject.Forms.frmImportaNet.rbPrima.Checked = True
                               LogicPaint.My.MyProject.Forms.frmImportaNet.ShowDialog()
                               File.Delete(FileSub)
                               Programma.Ris("prima", String.Join(",", Network.Select(Function(n) n.Nome)) & "|" & Celle(0))
                           End Sub)
    End Sub

    ''' <summary>A function block gets an input and an output variable and its own ladder; a network calls
    ''' it with INP_03/OUT_03 and compiles.</summary>
    <Fact>
    Public Sub BloccoFunzioneCreatoEUsato()
        Dim R = Programma.Esegui(AddressOf ScenarioBlocco)
        Assert.Equal("INGRESSO/INPUT/FLAG,USCITA/OUTPUT/FLAG", R("variabili"))
        Assert.Equal("1/FLAG_206 5/ 3/FLAG_207", R("blocco"))
        Assert.Equal("13/FB..0/I:INP_03,/O:OUT_03,|1,2,3,4", R("chiamata"))
        Assert.Equal("True", R("compila"))
    End Sub

    Public Shared Sub ScenarioBlocco()
        Prepara("GTS_240", Sub()
                               LogicPaint.Funzioni_Programma.PagineAllarmiPLC(3)
                               M.btnAggiungiVarFB.PerformClick()
                               M.rbOut.Checked = True
                               M.btnAggiungiVarFB.PerformClick()
                               M.rbAll.Checked = True
                               For Riga = 0 To 1
                                   M.dgvVarFB.CurrentCell = M.dgvVarFB(4, Riga)
                                   M.dgvVarFB(4, Riga).Value = "FLAG"
                               Next
                               Dim V = FunctionBlock(0).ElencoVarFB
                               Programma.Ris("variabili", String.Join(",", V.Select(Function(x) x.Indirizzo & "/" & x.Tipo & "/" & x.Operando.Split(CChar(Separatore))(0))))
                               Metti(M.tsbContAperto, 0, 0, V(0).Operando)
                               Metti(M.tsbHBar, 0, 1)
                               Metti(M.tsbUscita, 0, 2, V(1).Operando)
                               Programma.Ris("blocco", String.Join(" ", FunctionBlock(0).Componenti.SelectMany(Function(rr) rr).Where(Function(q) q.Strumento > 0).Select(Function(q) q.Strumento & "/" & q.Indirizzo)))
                               LogicPaint.Funzioni_Programma.PagineAllarmiPLC(2)
                               Metti(M.tsbContAperto, 0, 0, "INP.02")
                               Metti(M.tsbFunctionBlock, 0, 1)
                               M.tsbCursore.PerformClick()
                               Dim Net = Network(IdNet)
                               Dim K = Net.Componenti(0)(1)
                               Programma.Ris("chiamata", K.Strumento & "/" & K.Indirizzo & "/" & K.Data(0) & "/" & K.Data(1) & "|" &
                                             String.Join(",", {Net.Componenti(0)(1), Net.Componenti(0)(2), Net.Componenti(1)(1), Net.Componenti(1)(2)}.Select(Function(x) If(x.Strumento = 13, x.CasellaFunzione, -1))))
                               Programma.Ris("compila", LogicPaint.CompilaLadder.CompilazioneLadder(False))
                           End Sub)
    End Sub

    ''' <summary>A row inserted at the cursor moves the components down; masking toggles a contact.</summary>
    <Fact>
    Public Sub RigaInseritaEMascheratura()
        Dim R = Programma.Esegui(AddressOf ScenarioRigheMaschera)
        Assert.Equal("10|1,0:1/2/0/INP_00/", R("riga"))
        Assert.Equal("True|False", R("maschera"))
    End Sub

    Public Shared Sub ScenarioRigheMaschera()
        Prepara("GTS_240", Sub()
                               Metti(M.tsbContAperto, 0, 0, "INP.00")
                               M.tsbCursore.PerformClick()
                               M.tsmInsRowLadder.PerformClick()
                               Programma.Ris("riga", Network(IdNet).Dimensione_Y & "|" & Celle(IdNet))
                               Clicca(1, 0)
                               M.tsbMascheraIstruzione.PerformClick()
                               Dim Prima = Network(IdNet).Componenti(1)(0).Mascherato
                               M.tsbMascheraIstruzione.PerformClick()
                               Programma.Ris("maschera", Prima & "|" & Network(IdNet).Componenti(1)(0).Mascherato)
                           End Sub)
    End Sub

    ''' <summary>A new project programmed by instruction list loads an IL file picked with New instruction list.</summary>
    <Fact>
    Public Sub ListaIstruzioniInveceDelLadder()
        Dim R = Programma.Esegui(AddressOf ScenarioNuovaLista)
        Assert.Equal("False|True", R("modo"))
        Assert.Equal("LD INP_00 OUT OUT_00", R("testo"))
    End Sub

    Public Shared Sub ScenarioNuovaLista()
        File.WriteAllText(FileSub, "LD INP_00" & vbCrLf & "OUT OUT_00" & vbCrLf)
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmNuovo Then DirectCast(F, LogicPaint.frmNuovo).cmbProgrammazione.SelectedIndex = 1
                                  Return False
                              End Function)
        Prepara("GTS_240", Sub()
                               Programma.Ris("modo", Terminale.Programmazione & "|" & M.tsmNuovaLista.Available)
                               M.tsmNuovaLista.PerformClick()
                               File.Delete(FileSub)
                               Programma.Ris("testo", M.rtbListaIstruzioni.Text.Replace(vbCr, "").Trim())
                           End Sub)
    End Sub

    ''' <summary>A column inserted at the cursor moves the contact right and deleting it brings it back; 3 rows
    ''' added at the end and one deleted at the cursor.</summary>
    <Fact>
    Public Sub ColonneERigheDellaRete()
        Dim R = Programma.Esegui(AddressOf ScenarioColonneRighe)
        Assert.Equal("7x9|0,1:1/2/0/INP_00/", R("inserita"))
        Assert.Equal("6x9|0,0:1/2/0/INP_00/", R("cancellata"))
        Assert.Equal("6x12|6x11|0,0:1/2/0/INP_01/", R("righe"))
        ' a timer placed on the last column adds just one column
        Assert.Equal("7x11", R("timer"))
    End Sub

    Public Shared Sub ScenarioColonneRighe()
        Conferma = True : Risposta = "3"
        Prepara("GTS_240", Sub()
                               Metti(M.tsbContAperto, 0, 0, "INP.00")
                               Metti(M.tsbContAperto, 1, 0, "INP.01")
                               M.tsbCursore.PerformClick()
                               Clicca(0, 0)
                               M.tsmInsColLadder.PerformClick()
                               Dim Dim_ = Function() Network(IdNet).Dimensione_X & "x" & Network(IdNet).Dimensione_Y
                               Programma.Ris("inserita", Dim_() & "|" & Celle(IdNet).Split(" "c)(0))
                               M.tsmDelColLadder.PerformClick()
                               Programma.Ris("cancellata", Dim_() & "|" & Celle(IdNet).Split(" "c)(0))
                               M.tsmAddXRowLadder.PerformClick()
                               Dim Dopo = Dim_()
                               M.tsmDelRowLadder.PerformClick()
                               Programma.Ris("righe", Dopo & "|" & Dim_() & "|" & Celle(IdNet))
                               Metti(M.tsbTimer, 2, Network(IdNet).Dimensione_X - 1)
                               Programma.Ris("timer", Dim_())
                           End Sub)
    End Sub

    ''' <summary>Network settings give title and comment to the heading, a line comment is kept for its row,
    ''' go-to row moves the cursor, the grid choice is saved.</summary>
    <Fact>
    Public Sub ImpostazioniCommentiVaiARiga()
        Dim R = Programma.Esegui(AddressOf ScenarioAnnotazioni)
        Assert.Equal("Avvio|Motore|Net.0 : Avvio", R("impostazioni"))
        Assert.Equal("Pompa", R("commento"))
        Assert.Equal("5", R("riga"))
        Assert.Equal("1", R("griglia"))
        Assert.Equal("True|False", R("commenti"))
        ' hiding and showing the line comments shows no message
        Assert.EndsWith("frmImpostazioniNetwork | frmGoTo", R("visti"))
    End Sub

    Public Shared Sub ScenarioAnnotazioni()
        Risposta = "5"
        Prepara("GTS_240", Sub()
                               M.ButtonSpecImpostazioni.PerformClick()
                               Programma.Ris("impostazioni", Network(IdNet).Titolo & "|" & Network(IdNet).Commento & "|" & M.khgLadder.ValuesPrimary.Heading)
                               M.dgvCommLinea.CurrentCell = M.dgvCommLinea(0, 2)
                               M.dgvCommLinea.BeginEdit(False)
                               M.dgvCommLinea.EditingControl.Text = "Pompa"
                               M.dgvCommLinea.EndEdit()
                               Programma.Ris("commento", Network(IdNet).CommentiLinea(2))
                               M.tsmVaiRiga.PerformClick()
                               Programma.Ris("riga", CursoreLadder.Row)
                               M.tscGrigliaLadder.SelectedIndex = 1
                               Programma.Ris("griglia", LogicPaint.My.MySettings.Default.GrigliaLadder)
                               Dim Prima As Integer = M.SplitContainerNetwork.SplitterDistance
                               M.tsbMostraCommenti.PerformClick()
                               Dim Nascosti As Boolean = M.SplitContainerNetwork.IsSplitterFixed
                               M.tsbMostraCommenti.PerformClick()
                               Programma.Ris("commenti", Nascosti & "|" & (M.SplitContainerNetwork.SplitterDistance <> Prima))
                           End Sub)
    End Sub

    ''' <summary>The network manager inserts a network before Net.0, renames it, moves it down, appends one and
    ''' deletes the selected one; Delete on the root and Move down on the networks folder change nothing.</summary>
    <Fact>
    Public Sub GestoreDelleReti()
        Dim R = Programma.Esegui(AddressOf ScenarioGestore)
        Assert.Equal("Net.0:Avvio,Net.1:Fine programma,Net.2:Subroutine di inizializzazione,Net.3:Net", R("reti"))
        Assert.Contains("'Net.0 : Programma principale'", R("domanda"))
    End Sub

    Public Shared Sub ScenarioGestore()
        Conferma = True
        Azione = Sub(F)
                     Dim G = DirectCast(F, LogicPaint.frmGestioneNetwork)
                     Dim Nodo = Function(i As Integer) G.TreeNetwork.Nodes(0).Nodes(0).Nodes(i)
                     G.TreeNetwork.SelectedNode = G.TreeNetwork.Nodes(0)
                     G.tsbElimina.PerformClick()
                     G.TreeNetwork.SelectedNode = G.TreeNetwork.Nodes(0).Nodes(0)
                     G.tsbSpostaGiu.PerformClick()
                     G.TreeNetwork.SelectedNode = Nodo(0)
                     G.tsbInserisci.PerformClick()
                     G.tsbRinomina.PerformClick()
                     G.tsbSpostaGiu.PerformClick()
                     G.tsbAggiungi.PerformClick()
                     G.TreeNetwork.SelectedNode = Nodo(0)
                     G.tsbElimina.PerformClick()
                     Programma.Ris("domanda", Programma.Visti.Last())
                     G.tsbEsci.PerformClick()
                 End Sub
        Prepara("GTS_240", Sub()
                               M.tsbGestioneNetwork.PerformClick()
                               Programma.Ris("reti", String.Join(",", Network.Select(Function(n) n.Nome & ":" & n.Titolo)))
                           End Sub)
    End Sub

    ''' <summary>A new MOVT table (one value) given two more values, the second set to 123, is kept when the dialog is confirmed;
    ''' a value entered right after adding a second table lands in the second table.</summary>
    <Fact>
    Public Sub TabelleMOVT()
        Dim R = Programma.Esegui(AddressOf ScenarioMOVT)
        Assert.Equal("INGRESSO:0,123,0;INGRESSO:7", R("tabelle"))
    End Sub

    Public Shared Sub ScenarioMOVT()
        Azione = Sub(F)
                     Dim T = DirectCast(F, LogicPaint.frmTabelleMOVT)
                     T.btnAddTable.PerformClick()
                     T.btnAddValue.PerformClick()
                     T.btnAddValue.PerformClick()
                     T.dgvValori(1, 1).Value = "123"
                     T.btnAddTable.PerformClick()
                     T.dgvValori(1, 0).Value = "7"
                     T.btnOK.PerformClick()
                 End Sub
        Prepara("GTS_240", Sub()
                               M.tsbImpostaTabMOVT.PerformClick()
                               Programma.Ris("tabelle", String.Join(";", ElencoTabelleMOVT.Select(Function(t) t.Nome & ":" & String.Join(",", t.Valore))))
                           End Sub)
    End Sub

    ''' <summary>With the outputs filter on, the grid lists only the output, and deleting it removes the output.</summary>
    <Fact>
    Public Sub VariabiliBloccoFiltroECancella()
        Dim R = Programma.Esegui(AddressOf ScenarioVarFB)
        Assert.Equal("1|USCITA", R("filtro"))
        Assert.Equal("INGRESSO/INPUT", R("rimaste"))
    End Sub

    Public Shared Sub ScenarioVarFB()
        Conferma = True
        Prepara("GTS_240", Sub()
                               LogicPaint.Funzioni_Programma.PagineAllarmiPLC(3)
                               M.btnAggiungiVarFB.PerformClick()
                               M.rbOut.Checked = True
                               M.btnAggiungiVarFB.PerformClick()
                               Programma.Ris("filtro", M.dgvVarFB.RowCount & "|" & CStr(M.dgvVarFB(0, 0).Value))
                               M.dgvVarFB.CurrentCell = M.dgvVarFB(0, 0)
                               M.btnCancellaVarFB.PerformClick()
                               Programma.Ris("rimaste", String.Join(",", FunctionBlock(IdFB).ElencoVarFB.Select(Function(v) v.Indirizzo & "/" & v.Tipo)))
                           End Sub)
    End Sub

    ''' <summary>With the ladder grid focused, key A puts a contact and key U a coil at the cursor.</summary>
    <Fact>
    Public Sub TastiDelLadder()
        Dim R = Programma.Esegui(AddressOf ScenarioTasti)
        Assert.Equal("0,0:1/2/0/INP_00/ 0,1:3/16/0/OUT_00/", R("celle"))
    End Sub

    Public Shared Sub ScenarioTasti()
        Prepara("GTS_240", Sub()
                               For Each T In {("A", "INP.00", 0), ("U", "OUT.00", 1)}
                                   M.tsbCursore.PerformClick()
                                   Clicca(0, T.Item3)
                                   M.Activate() : M.dgvNetwork.Focus()
                                   Application.DoEvents()
                                   Indirizzo = T.Item2.Replace(".", Separatore)
                                   M.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M, {New KeyPressEventArgs(CChar(T.Item1))})
                                   Application.DoEvents()
                               Next
                               Programma.Ris("celle", Celle(IdNet))
                           End Sub)
    End Sub

    ''' <summary>Open: a saved ladder project (networks with cells, a branch, a timer, settings and a row comment; two
    ''' function blocks with title, variables and cells) opens with the same networks and blocks and compiles to the same plc.plc
    ''' (the open redraws the END/SBR blocks of Net.1 as blocks with no output: only Net.0's cells are compared).</summary>
    <Fact>
    Public Sub ProgettoLadderRiaperto()
        Dim R = Programma.Esegui(AddressOf ScenarioRiapri)
        Assert.Contains("Net.0/Avvio/Motore/Pompa/0,0:1/2/0/INP_00/", R("prima"))
        Assert.Matches("LD\s+INP_00\s+OR\s+INP_02\s+OUT\s+OUT_00\s+LD\s+INP_01\s+TIM\s+1,#100", R("plc"))
        Assert.EndsWith("|FB..0/Function Block/INGRESSO:INPUT:FLAG_206/1:FLAG_206|FB..1/Avvio/USCITA:OUTPUT:FLAG_206/3:FLAG_206", R("prima"))
        Assert.Equal(R("prima"), R("dopo"))
        Assert.Equal(R("plc"), R("plcdopo"))
    End Sub

    Public Shared Sub ScenarioRiapri()
        FileSub = Path.ChangeExtension(FileSub, ".lpk")
        Prepara("GTS_240", Sub()
                               Rete()
                               Metti(M.tsbContAperto, 1, 0, "INP.02")
                               Metti(M.tsbHBar, 1, 1)
                               Metti(M.tsbVBar, 0, 2)
                               M.ButtonSpecImpostazioni.PerformClick()
                               M.dgvCommLinea.CurrentCell = M.dgvCommLinea(0, 2)
                               M.dgvCommLinea.BeginEdit(False)
                               M.dgvCommLinea.EditingControl.Text = "Pompa"
                               M.dgvCommLinea.EndEdit()
                               LogicPaint.Funzioni_Programma.PagineAllarmiPLC(3)
                               For Each T In {M.tsbContAperto, M.tsbUscita}
                                   If T Is M.tsbUscita Then M.tsmAggiungi.PerformClick() : M.ButtonSpecImpostazioni.PerformClick() : M.rbOut.Checked = True
                                   M.btnAggiungiVarFB.PerformClick()
                                   M.dgvVarFB.CurrentCell = M.dgvVarFB(4, 0)
                                   M.dgvVarFB(4, 0).Value = "FLAG"
                                   Metti(T, 1, 2, FunctionBlock(IdFB).ElencoVarFB(0).Operando)
                               Next
                               M.tsbCursore.PerformClick()
                               Dim Stato = Function() String.Join("|", Network.Select(Function(n, i) n.Nome & "/" & n.Titolo & "/" & n.Commento & "/" & String.Join("", n.CommentiLinea) & "/" & If(i = 0, Celle(i), ""))) & "|" &
                                               String.Join("|", FunctionBlock.Select(Function(f) f.Nome & "/" & f.Titolo & "/" & String.Join(",", f.ElencoVarFB.Select(Function(v) v.Indirizzo & ":" & v.Tipo & ":" & v.Operando)) & "/" &
                                                   String.Join(" ", f.Componenti.SelectMany(Function(rr) rr).Where(Function(q) q.Strumento > 0).Select(Function(q) q.Strumento & ":" & q.Indirizzo))))
                               Dim Plc = Function() If(LogicPaint.CompilaLadder.CompilazioneLadder(False), File.ReadAllText(SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\")) & "\plc.plc"), "")
                               Programma.Ris("prima", Stato())
                               Programma.Ris("plc", Plc())
                               M.tsmSalva.PerformClick()
                               M.tsmApri.PerformClick()
                               File.Delete(FileSub)
                               Programma.Ris("dopo", Stato())
                               Programma.Ris("plcdopo", Plc())
                           End Sub)
    End Sub

    ''' <summary>A second timer placed by a click leaves only its own four cells selected.</summary>
    <Fact>
    Public Sub BloccoPostoSelezionaLeSueCelle()
        Dim R = Programma.Esegui(AddressOf ScenarioSelezioneBlocco)
        Assert.Equal("4|0,0 2x2", R("selezione"))
    End Sub

    Public Shared Sub ScenarioSelezioneBlocco()
        Prepara("GTS_240", Sub()
                               Metti(M.tsbTimer, 4, 4)
                               Metti(M.tsbTimer, 0, 0)
                               Programma.Ris("selezione", M.dgvNetwork.SelectedCells.Count & "|" & CursoreLadder.Row & "," & CursoreLadder.Col & " " & CursoreLadder.DimRow & "x" & CursoreLadder.DimCol)
                           End Sub)
    End Sub

    ''' <summary>A function placed with its dialog (CMP DATA_01, DATA_02, between a contact and a coil) takes the 2x2 cells
    ''' numbered as timers and function-block calls are (1 top left, 2 top right, 3 bottom left, 4 bottom right): the top right
    ''' cell is drawn with the function's output, and the function compiles between the contact and the coil.</summary>
    <Fact>
    Public Sub FunzionePostaNelleQuattroCelle()
        Dim R = Programma.Esegui(AddressOf ScenarioFunzione)
        Assert.Equal("0,0:1/2/0/INP_00/ 0,1:6/43/1/CMP/DATA_02 0,2:6/45/2/CMP/DATA_02 0,3:3/16/0/OUT_00/ " &
                     "1,1:6/42/3/CMP/DATA_02 1,2:6/46/4/CMP/DATA_02", R("celle"))
        Assert.Equal("True", R("compila"))
        Assert.Equal("LD INP_00;CMP DATA_01,DATA_02;OUT OUT_00", R("istruzioni"))
    End Sub

    Public Shared Sub ScenarioFunzione()
        Azione = Sub(F)
                     Dim D = DirectCast(F, LogicPaint.frmFunzione)
                     D.lstElenco.SelectedIndex = FunzioniLadder(IdFunzioni("CMP")).GruppoIstruzioni
                     D.lstFunzioni.SelectedIndex = Enumerable.Range(0, D.lstFunzioni.Items.Count).First(Function(i) D.lstFunzioni.Items(i).ToString.StartsWith("CMP "))
                     D.TabDato_0.SelectedTab = D.TabDATA_0 : D.cmbData_0.Text = "DATA" : D.txtIndirizzo_0.Text = "1"
                     D.TabDato_1.SelectedTab = D.TabDATA_1 : D.cmbData_1.Text = "DATA" : D.txtIndirizzo_1.Text = "2"
                     D.btnOK.PerformClick()
                 End Sub
        Prepara("GTS_240", Sub()
                               Metti(M.tsbContAperto, 0, 0, "INP.00")
                               Metti(M.tsbFunzione, 0, 1)
                               Metti(M.tsbUscita, 0, 3, "OUT.00")
                               M.tsbCursore.PerformClick()
                               Programma.Ris("celle", Celle(IdNet))
                               Programma.Ris("compila", LogicPaint.CompilaLadder.CompilazioneLadder(False))
                               Programma.Ris("istruzioni", Istruzioni().Split(";"c).TakeWhile(Function(i) i <> "END").Aggregate(Function(a, b) a & ";" & b))
                           End Sub)
    End Sub

    ' ---- rules the jobs rest on ----

    ''' <summary>Compiler patterns: contacts in series give AND, a branch closed by a vertical bar gives OR, a closed
    ''' contact LD_NOT, a rising-edge contact after it RISE and AND_LD.</summary>
    <Fact>
    Public Sub CompilatoreSerieParalleloNegato()
        Dim R = Programma.Esegui(AddressOf ScenarioSchemi)
        Assert.Equal("LD INP_00;AND INP_01;OR INP_02;OUT OUT_00", R("schema"))
        Assert.Equal("LD_NOT INP_00;OUT OUT_00", R("negato"))
        Assert.Equal("LD_NOT INP_00;RISE INP_01;AND_LD;OUT OUT_00", R("fronte"))
    End Sub

    Public Shared Sub ScenarioSchemi()
        Prepara("GTS_240", Sub()
                               Metti(M.tsbContAperto, 0, 0, "INP.00")
                               Metti(M.tsbContAperto, 0, 1, "INP.01")
                               Metti(M.tsbHBar, 0, 2)
                               Metti(M.tsbUscita, 0, 3, "OUT.00")
                               Metti(M.tsbContAperto, 1, 0, "INP.02")
                               Metti(M.tsbHBar, 1, 1)
                               Metti(M.tsbVBar, 0, 2)
                               M.tsbCursore.PerformClick()
                               LogicPaint.CompilaLadder.CompilazioneLadder(False)
                               Programma.Ris("schema", Istruzioni().Split(";"c).TakeWhile(Function(i) i <> "END").Aggregate(Function(a, b) a & ";" & b))
                               For Each c In {(1, 0), (1, 1), (0, 1), (0, 2)}
                                   Metti(M.tsbElimina, c.Item1, c.Item2)
                               Next
                               Metti(M.tsbHBar, 0, 1) : Metti(M.tsbHBar, 0, 2)
                               Metti(M.tsbNegato, 0, 0)
                               M.tsbCursore.PerformClick()
                               LogicPaint.CompilaLadder.CompilazioneLadder(False)
                               Programma.Ris("negato", Istruzioni().Split(";"c).TakeWhile(Function(i) i <> "END").Aggregate(Function(a, b) a & ";" & b))
                               Metti(M.tsbElimina, 0, 1)
                               Salita = True : Metti(M.tsbContAperto, 0, 1, "INP.01") : Salita = False
                               M.tsbCursore.PerformClick()
                               LogicPaint.CompilaLadder.CompilazioneLadder(False)
                               Programma.Ris("fronte", Istruzioni().Split(";"c).TakeWhile(Function(i) i <> "END").Aggregate(Function(a, b) a & ";" & b))
                           End Sub)
    End Sub
End Class
