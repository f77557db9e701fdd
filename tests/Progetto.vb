Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Project files, undo/redo, copy/paste, find and the project's texts, driven as a user does
''' through the main window's menu items.</summary>
Public Class Progetto

    Private Shared ReadOnly Property M As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    Private Shared Function Cartella() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "lp_prj_" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>New [N] for Modello; a dialog shown again (the program reuses its forms) is answered again.</summary>
    Private Shared Sub Avvia(Modello As String)
        Programma.NuovoProgetto(Modello)
        Programma.Gestori.Insert(0, Function(F)
                                        AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
                                        Return False
                                    End Function)
    End Sub

    ''' <summary>Answers the next window for which Risposta returns True, once.</summary>
    Private Shared Sub UnaVolta(Risposta As Func(Of Form, Boolean))
        Dim G As Func(Of Form, Boolean) = Nothing
        G = Function(F)
                If Not Risposta(F) Then Return False
                Programma.Gestori.Remove(G)
                Return True
            End Function
        Programma.Gestori.Add(G)
    End Sub

    ''' <summary>Answers the next file dialog (Mono's own dialog form) with NomeFile, as typing the name and pressing OK.</summary>
    Private Shared Sub RispondiFile(NomeFile As String)
        UnaVolta(Function(F)
                     If F.GetType().Name <> "DialogForm" Then Return False
                     Dim D As Object = F.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)
                     Dim T As Type = GetType(FileDialog)
                     DirectCast(T.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(D), ComboBox).Text = NomeFile
                     T.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(D, {Nothing, EventArgs.Empty})
                     Return True
                 End Function)
    End Sub

    ''' <summary>Answers the next message box whose text contains Testo with the button Risposta.</summary>
    Private Shared Sub RispondiMessaggio(Testo As String, Risposta As DialogResult)
        UnaVolta(Function(F)
                     Dim Campo As FieldInfo = F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                     If Campo Is Nothing OrElse Not CStr(Campo.GetValue(F)).Contains(Testo) Then Return False
                     F.DialogResult = Risposta
                     Return True
                 End Function)
    End Sub

    Private Shared Sub Mouse(Evento As String, X As Integer, Y As Integer)
        GetType(Control).GetMethod("OnMouse" & Evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M.picPagineGraph,
            {New MouseEventArgs(MouseButtons.Left, If(Evento = "Move", 0, 1), X, Y, 0)})
    End Sub

    ''' <summary>Draws with a tool of the Tools menu by pressing, dragging and releasing on the page.</summary>
    Private Shared Sub Disegna(Strumento As ToolStripMenuItem, X1 As Integer, Y1 As Integer, X2 As Integer, Y2 As Integer)
        Strumento.PerformClick()
        Mouse("Down", X1, Y1)
        Mouse("Move", X2, Y2)
        Mouse("Up", X2, Y2)
    End Sub

    ''' <summary>Writes Testo with the text tool (frmInputTesto answered with it).</summary>
    Private Shared Sub Scrivi(Testo As String, X As Integer, Y As Integer)
        UnaVolta(Function(F)
                     If Not TypeOf F Is LogicPaint.frmInputTesto Then Return False
                     Dim I = DirectCast(F, LogicPaint.frmInputTesto)
                     I.txtTesto.Text = Testo
                     I.btnOK.PerformClick()
                     Return True
                 End Function)
        Disegna(M.tsmToolTesto, X, Y, X, Y)
    End Sub

    Private Shared Function Oggetti(Pagina As Integer) As String
        Return String.Join(",", PaginaGraph(Pagina).Oggetto.Select(Function(O) O.Tipo & If(O.Testo.ContainsKey(0), ":" & O.Testo(0).Testo, "")))
    End Function

    ''' <summary>Two pages, one with a text and one with a rectangle, saved with File > Save and read back with File > Open
    ''' after New has emptied the project.</summary>
    <Fact>
    Public Sub SalvaEApriRestituisconoLeStessePagine()
        Dim R = Programma.Esegui(AddressOf ScenarioSalvaApri)
        Assert.Equal("2|" & R("prima0") & "|" & R("prima1"), R("dopo"))
        Assert.Contains("Ciao", R("prima0"))
        Assert.Equal("6", R("prima1"))
        Assert.Equal("1|0", R("nuovo"))
        Assert.Equal("LogicPaint", R("riga1"))
        ' No message box on the way: only the dialogs of New (twice), the text tool and the two file dialogs.
        Assert.Equal("frmSceltaIniziale | frmNuovo | frmOpzioniProgetto | frmInputTesto |  | frmNuovo | frmOpzioniProgetto | ", R("visti"))
    End Sub

    Public Shared Sub ScenarioSalvaApri()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Dim NomeFile As String = Path.Combine(Cartella(), "Prova.lpk")
                               Scrivi("Ciao", 20, 20)
                               M.tsmAggiungi.PerformClick()
                               Disegna(M.tsmToolRettangoloVuoto, 30, 30, 80, 60)
                               Programma.Ris("prima0", Oggetti(0))
                               Programma.Ris("prima1", Oggetti(1))
                               RispondiFile(NomeFile)
                               M.tsmSalva.PerformClick()
                               Programma.Ris("riga1", File.ReadLines(NomeFile).FirstOrDefault())
                               M.tsmNuovo.PerformClick()
                               Programma.Ris("nuovo", PaginaGraph.Count & "|" & PaginaGraph(0).Oggetto.Count)
                               RispondiFile(NomeFile)
                               M.tsmApri.PerformClick()
                               Programma.Ris("dopo", PaginaGraph.Count & "|" & Oggetti(0) & "|" & Oggetti(1))
                           End Sub
    End Sub

    ''' <summary>Undo takes back the last drawn object and Redo puts it back; after a paste of a page with nothing
    ''' copied (refused), Undo still takes back both rectangles.</summary>
    <Fact>
    Public Sub AnnullaERipeti()
        Dim R = Programma.Esegui(AddressOf ScenarioAnnulla)
        Assert.Equal("6,6|6|6,6", R("oggetti"))
        Assert.Equal("", R("incolla vuoto"))
    End Sub

    Public Shared Sub ScenarioAnnulla()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Disegna(M.tsmToolRettangoloVuoto, 10, 10, 40, 40)
                               Disegna(M.tsmToolRettangoloVuoto, 50, 50, 90, 90)
                               Dim Prima As String = Oggetti(0)
                               M.tsmAnnulla.PerformClick()
                               Dim Annullato As String = Oggetti(0)
                               M.tsmRipeti.PerformClick()
                               Programma.Ris("oggetti", Prima & "|" & Annullato & "|" & Oggetti(0))
                               RispondiMessaggio(ResourcesLang(650), DialogResult.OK)
                               M.tsmIncollaPagina.PerformClick()
                               M.tsmAnnulla.PerformClick() : M.tsmAnnulla.PerformClick() : M.tsmAnnulla.PerformClick()
                               Programma.Ris("incolla vuoto", Oggetti(0))
                           End Sub
    End Sub

    ''' <summary>Copy and paste of a selected object adds a second one; copy and paste of the page adds a page.</summary>
    <Fact>
    Public Sub CopiaEIncolla()
        Dim R = Programma.Esegui(AddressOf ScenarioIncolla)
        Assert.Equal("6,6", R("oggetti"))
        Assert.Equal("2|6,6", R("pagine"))
        ' Selecting with the cursor tool asks nothing (the Delete tool asks before deleting).
        Assert.Equal("frmSceltaIniziale | frmNuovo | frmOpzioniProgetto", R("visti"))
    End Sub

    Public Shared Sub ScenarioIncolla()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Disegna(M.tsmToolRettangoloVuoto, 10, 10, 40, 40)
                               Disegna(M.tsmToolCursore, 5, 5, 60, 60)
                               M.tsmCopia.PerformClick()
                               M.tsmIncolla.PerformClick()
                               Programma.Ris("oggetti", Oggetti(0))
                               M.tsmCopiaPagina.PerformClick()
                               M.tsmAggiungi.PerformClick()
                               M.tsmIncollaPagina.PerformClick()
                               Programma.Ris("pagine", PaginaGraph.Count & "|" & Oggetti(PaginaGraph.Count - 1))
                           End Sub
    End Sub

    ''' <summary>Find counts a text that is on a page and says so when a text is nowhere.</summary>
    <Fact>
    Public Sub TrovaTesto()
        Dim R = Programma.Esegui(AddressOf ScenarioTrova)
        Assert.Equal("Numero occorrenza : 1|1", R("trovato"))
        Assert.Equal("0", R("assente"))
        Assert.EndsWith("frmInputTesto | Testo non trovato!", R("visti"))
    End Sub

    Public Shared Sub ScenarioTrova()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Scrivi("Motore acceso", 20, 20)
                               M.tsmTrova.PerformClick()
                               M.txtTrova.Text = "acceso"
                               M.btnTrova.PerformClick()
                               Programma.Ris("trovato", M.lblCntTrova.Text & "|" & TotTrovati)
                               M.txtTrova.Text = "spento"
                               M.btnTrova.PerformClick()
                               Programma.Ris("assente", TotTrovati)
                           End Sub
    End Sub

    ''' <summary>Replace all in the pages scope replaces every match; Undo brings them back.</summary>
    <Fact>
    Public Sub SostituisciTutto()
        Dim R = Programma.Esegui(AddressOf ScenarioSostituisci)
        Assert.Equal("2:CIAO A,2:CIAO B|2:HELLO A,2:HELLO B", R("testi"))
        Assert.EndsWith("Operazione completata", R("visti"))
    End Sub

    Public Shared Sub ScenarioSostituisci()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Scrivi("HELLO A", 20, 20)
                               Scrivi("HELLO B", 20, 60)
                               M.tsmTrova.PerformClick()
                               M.txtTrova.Text = "HELLO"
                               M.txtSostituisci.Text = "CIAO"
                               M.cmbCerca.SelectedIndex = 1
                               M.TabControlTrova.SelectedTab = M.TabSostituisci
                               M.btnSostTutto.PerformClick()
                               Dim Dopo As String = Oggetti(0)
                               M.tsmAnnulla.PerformClick()
                               Programma.Ris("testi", Dopo & "|" & Oggetti(0))
                           End Sub
    End Sub

    ''' <summary>Export texts writes the project's texts to a file; after a change, Import texts reads them back.</summary>
    <Fact>
    Public Sub EsportaEImportaTesti()
        Dim R = Programma.Esegui(AddressOf ScenarioTesti)
        Assert.Equal("[Italiano] Pag_0_Obj_0=Pompa ", R("file"))
        Assert.Equal("2:Pompa", R("testi"))
    End Sub

    Public Shared Sub ScenarioTesti()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Dim NomeFile As String = Path.Combine(Cartella(), "Testi.txt")
                               Scrivi("Pompa", 20, 20)
                               UnaVolta(Function(F)
                                            If Not TypeOf F Is LogicPaint.frmRichiesta Then Return False
                                            DirectCast(F, LogicPaint.frmRichiesta).btnOK.PerformClick()
                                            Return True
                                        End Function)
                               RispondiFile(NomeFile)
                               M.tsmEsportaTesti.PerformClick()
                               Dim Scritto As String = If(File.Exists(NomeFile), File.ReadAllText(NomeFile), "")
                               PaginaGraph(0).Oggetto(0).Testo(0).Testo = "Valvola"
                               UnaVolta(Function(F)
                                            If Not TypeOf F Is LogicPaint.frmImportExportTesti Then Return False
                                            RispondiFile(NomeFile)
                                            DirectCast(F, LogicPaint.frmImportExportTesti).btnOK.PerformClick()
                                            Return True
                                        End Function)
                               M.tsmImportaTesti.PerformClick()
                               Programma.Ris("file", Scritto)
                               Programma.Ris("testi", Oggetti(0))
                           End Sub
    End Sub

    ''' <summary>Opening a file that is not a project gives the program's message and keeps the open project.</summary>
    <Fact>
    Public Sub ApriFileNonProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioNonProgetto)
        Assert.Matches("\| Formato del progetto non riconosciuto : \S*Lettera.ker$", R("visti"))
        Assert.Equal("GTS_240|6", R("progetto"))
    End Sub

    Public Shared Sub ScenarioNonProgetto()
        Avvia("GTS_240")
        Programma.Lavoro = Sub()
                               Dim NomeFile As String = Path.Combine(Cartella(), "Lettera.ker")
                               File.WriteAllText(NomeFile, "Caro Mario," & vbCrLf & "ci vediamo domani." & vbCrLf)
                               Disegna(M.tsmToolRettangoloVuoto, 10, 10, 40, 40)
                               RispondiMessaggio(ResourcesLang(444), DialogResult.No)
                               RispondiFile(NomeFile)
                               RispondiMessaggio(ResourcesLang(1105), DialogResult.No)
                               M.tsmApri.PerformClick()
                               Programma.Ris("progetto", Terminale.Nome & "|" & Oggetti(0))
                           End Sub
    End Sub

    ''' <summary>Answers frmRichiesta (counts and language names) with Testo and every question with Yes.</summary>
    Private Shared Sub RispondiSempre(Testo As String)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmRichiesta Then Return False
                                  DirectCast(F, LogicPaint.frmRichiesta).txtRisposta.Text = Testo
                                  DirectCast(F, LogicPaint.frmRichiesta).btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Gestori.Add(Function(F)
                                  If F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing Then Return False
                                  F.DialogResult = DialogResult.Yes
                                  Return True
                              End Function)
    End Sub

    Private Shared Function Conta() As String
        Return PaginaGraph.Count & "," & AllarmeGraph.Count & "," & Network.Count & "," & FunctionBlock.Count
    End Function

    ''' <summary>Insert, add, add X and delete (one, X) pages; add alarms, networks and function blocks; delete a network.</summary>
    <Fact>
    Public Sub InserisciAggiungiCancellaElementi()
        Dim R = Programma.Esegui(AddressOf ScenarioElenchi)
        ' pages, alarms, networks, function blocks after each step
        Assert.Equal("1,4,3,1|2,4,3,1|3,4,3,1|5,4,3,1|4,4,3,1|2,4,3,1|2,5,3,1|2,5,4,1|2,5,3,1|2,5,3,2", R("conta"))
    End Sub

    Public Shared Sub ScenarioElenchi()
        Avvia("GTS_240")
        RispondiSempre("2")
        Programma.Lavoro = Sub()
                               Dim Passi As New List(Of String) From {Conta()}
                               Dim Clic = Sub(Voce As ToolStripMenuItem)
                                              Voce.PerformClick()
                                              Passi.Add(Conta())
                                          End Sub
                               Clic(M.tsmInserisci) : Clic(M.tsmAggiungi) : Clic(M.tsmAggiungiX) : Clic(M.tsmCancellaSelezione)
                               M.tsmPrimo.PerformClick() : Clic(M.tsmCancellaX)
                               M.btnSpecAllarmi.PerformClick() : Clic(M.tsmAggiungi)
                               M.btnSpecPLC.PerformClick() : Clic(M.tsmAggiungi) : Clic(M.tsmCancellaSelezione)
                               M.btnSpecFunBlock.PerformClick() : Clic(M.tsmAggiungi)
                               Programma.Ris("conta", String.Join("|", Passi))
                           End Sub
    End Sub

    ''' <summary>First, next, last and previous move between pages; Go to closed without a choice stays on the page.</summary>
    <Fact>
    Public Sub NavigaTraLePagine()
        Dim R = Programma.Esegui(AddressOf ScenarioNaviga)
        Assert.Equal("3|0|1|3|2|2", R("pagine"))
    End Sub

    Public Shared Sub ScenarioNaviga()
        Avvia("GTS_240")
        RispondiSempre("3")
        Programma.Lavoro = Sub()
                               M.tsmAggiungiX.PerformClick()
                               Dim Passi As New List(Of String) From {IdPag.ToString}
                               For Each Voce As ToolStripMenuItem In {M.tsmPrimo, M.tsmSuccessivo, M.tsmUltimo, M.tsmPrecedente, M.tsmVai}
                                   Voce.PerformClick()
                                   Passi.Add(IdPag.ToString)
                               Next
                               Programma.Ris("pagine", String.Join("|", Passi))
                           End Sub
    End Sub

    ''' <summary>A project text language is added (a text slot for it on every object), then deleted; zoom in and out step
    ''' through the zoom list.</summary>
    <Fact>
    Public Sub LingueEZoom()
        Dim R = Programma.Esegui(AddressOf ScenarioLingue)
        Assert.Equal("Italiano,English|2|Italiano|1", R("lingue"))
        Assert.Equal("1|1,5|1", R("zoom"))
    End Sub

    Public Shared Sub ScenarioLingue()
        Avvia("GTS_240")
        RispondiSempre("English")
        Programma.Lavoro = Sub()
                               Scrivi("Ciao", 20, 20)
                               M.tsmAggiungiLingua.PerformClick()
                               Dim Aggiunta As String = String.Join(",", Lingue) & "|" & PaginaGraph(0).Oggetto(0).Testo.Count
                               M.tsmEliminaLingua.PerformClick()
                               Programma.Ris("lingue", Aggiunta & "|" & String.Join(",", Lingue) & "|" & PaginaGraph(0).Oggetto(0).Testo.Count)
                               Dim Zoom As String = nZoom.ToString()
                               M.tsbZoomIn.PerformClick()
                               Zoom &= "|" & nZoom.ToString()
                               M.tsbZoomOut.PerformClick()
                               Programma.Ris("zoom", Zoom & "|" & nZoom.ToString())
                           End Sub
    End Sub
End Class
