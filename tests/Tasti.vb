Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Key macros (keys of a text terminal, touch keys of a graphic one), typing on text alarms, page links.</summary>
Public Class Tasti
    ''' <summary>Page the macro editor sets on the key it opens with (MAC_PAGE).</summary>
    Public Shared Pagina As String = "1"

    ''' <summary>Answers the macro editor: the pressed-key macro goes to page Pagina.</summary>
    Private Shared Function Macro(F As Form) As Boolean
        If Not TypeOf F Is LogicPaint.frmMacroPulsante Then Return False
        AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
        Dim M = DirectCast(F, LogicPaint.frmMacroPulsante)
        M.cmbMacroP.SelectedItem = "MAC_PAGE" : M.txtPaginaDATAP.Text = Pagina
        M.btnOK.PerformClick()
        Return True
    End Function

    ''' <summary>A double-click on the third key of the page's key list opens the macro editor on it.</summary>
    Private Shared Sub MacroSulTerzoTasto()
        Dim M = LogicPaint.My.MyProject.Forms.MDIMain
        M.lwMacro.Items(2).Selected = True
        Pagine.Mouse(M.lwMacro, "OnMouseDoubleClick", 5, 5, 2)
    End Sub

    ''' <summary>A double-click in the page's key list opens the macro editor (no error on a text terminal);
    ''' the macro stays on the key, is listed, and comes back after saving and reopening the project.</summary>
    <Fact>
    Public Sub MacroTastoDallElencoSalvataConIlProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioMacroTesto)
        Assert.Equal("MAC_PAGE 1 MAC_PAGE", R("tasto"))
        Assert.Equal("MAC_PAGE 1", R("riaperto"))
        Assert.Equal("frmSceltaIniziale | frmNuovo | frmOpzioniProgetto | frmMacroPulsante", R("visti"))
    End Sub

    Public Shared Sub ScenarioMacroTesto()
        Programma.NuovoProgetto("VTM_804")
        Programma.Gestori.Add(AddressOf Macro)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsbAggiungi.PerformClick() : M.tsbPrecedente.PerformClick()
                               MacroSulTerzoTasto()
                               Dim P = PaginaText(0).Pulsanti(2)
                               Programma.Ris("tasto", P.Macro(0) & " " & P.PaginaDATA(0) & " " & M.lwMacro.Items(2).SubItems(1).Text)
                               ' Saving to an existing file asks no name; the program's own open routine reads it back.
                               FileName = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "lp_" & Guid.NewGuid().ToString("N"))).FullName, "Tasti.lpk")
                               File.WriteAllText(FileName, "")
                               M.tsmSalva.PerformClick()
                               PaginaText(0).Pulsanti(2).Macro(0) = "MAC_NULL"
                               LogicPaint.Funzioni_Programma.ApriProgettoEsistente(FileName, False)
                               P = PaginaText(0).Pulsanti(2)
                               Programma.Ris("riaperto", P.Macro(0) & " " & P.PaginaDATA(0))
                           End Sub
    End Sub

    ''' <summary>On a text terminal's alarm the characters typed go into the alarm text at the clicked cell;
    ''' the first seven cells hold the fixed alarm prefix "***/***", which typing does not change.</summary>
    <Fact>
    Public Sub AllarmeDiTestoPrendeICaratteri()
        Dim R = Programma.Esegui(AddressOf ScenarioAllarme)
        Assert.Equal("***/***", R("prefisso"))
        Assert.Equal("Ok", R("riga1"))
    End Sub

    Public Shared Sub ScenarioAllarme()
        Programma.NuovoProgetto("VTM_804")
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               PagineAllarmiPLC(1)
                               M.tsbAggiungi.PerformClick()
                               Dim Limite As Date = Now.AddSeconds(5)
                               Do Until M.txtFocus.Focused OrElse Now > Limite
                                   M.Activate() : M.txtFocus.Focus() : Application.DoEvents()
                               Loop
                               Dim Scrivi = Sub(Riga As Integer, Colonna As Integer)
                                                ' A click on the display cell moves the cursor there.
                                                Pagine.Mouse(M.DisplayPagine, "OnMouseDown", CInt((Colonna * 16 + 4) * nZoom), CInt((Riga * 27 + 4) * nZoom))
                                                For Each C As Char In "Ok"
                                                    M.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M, {New KeyPressEventArgs(C)})
                                                Next
                                            End Sub
                               Scrivi(0, 2) : Scrivi(1, 3)
                               Dim T As String = AllarmeText(IdAlr).Testo(SelLang)
                               Programma.Ris("prefisso", T.Substring(0, 7))
                               Programma.Ris("riga1", T.Substring(Terminale.NumCols + 3, 2))
                           End Sub
    End Sub

    ''' <summary>The page links list shows a key's page macro; its select cell opens the key's macro editor
    ''' and the new target page is kept; its link cell shows the linked page.</summary>
    <Fact>
    Public Sub LinkPaginaModificaEVai()
        Dim R = Programma.Esegui(AddressOf ScenarioLink)
        Assert.Equal("1 F_3 P 1", R("elenco"))
        Assert.Equal("MAC_PAGE 2 2", R("modificato"))
        Assert.Equal("2", R("vai"))
    End Sub

    Public Shared Sub ScenarioLink()
        Programma.NuovoProgetto("VTM_804")
        Programma.Gestori.Add(AddressOf Macro)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsbAggiungi.PerformClick() : M.tsbAggiungi.PerformClick() : M.tsbPrimo.PerformClick()
                               MacroSulTerzoTasto()
                               M.CheckButtonLink.Checked = True
                               Dim G = M.dgvLinkPagina
                               Programma.Ris("elenco", G.Rows.Count & " " & String.Join(" ", G.Rows(0).Cells.Cast(Of DataGridViewCell).Skip(1).Take(3).Select(Function(C) C.Value)))
                               Dim Clic = Sub(Colonna As Integer)
                                              G.CurrentCell = G(Colonna, 0)
                                              G.GetType().GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {New DataGridViewCellEventArgs(Colonna, 0)})
                                          End Sub
                               Pagina = "2" : Clic(grp.Sel)
                               Dim P = PaginaText(0).Pulsanti(2)
                               Programma.Ris("modificato", P.Macro(0) & " " & P.PaginaDATA(0) & " " & G.Rows(0).Cells(grp.Pagina).Value)
                               Clic(grp.LinkPageAction)
                               Programma.Ris("vai", IdPag)
                           End Sub
    End Sub

    ''' <summary>On a graphic terminal without keys the key list holds the page's touch keys: a double-click there
    ''' opens the macro editor on the touch key, the new target page stays on it and the link list shows it.</summary>
    <Fact>
    Public Sub MacroTastoTouchDallElenco()
        Dim R = Programma.Esegui(AddressOf ScenarioMacroTouch)
        Assert.Equal("MAC_PAGE 2 KEY_01 P 2", R("touch"))
    End Sub

    Public Shared Sub ScenarioMacroTouch()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(AddressOf Macro)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsbAggiungi.PerformClick() : M.tsbAggiungi.PerformClick() : M.tsbPrimo.PerformClick()
                               M.tsmToolPulsanteTouch.PerformClick() : Pagine.Trascina(20, 20, 80, 50)
                               M.tsmToolCursore.PerformClick() : Pagina = "2"
                               M.lwMacro.Items(0).Selected = True
                               Pagine.Mouse(M.lwMacro, "OnMouseDoubleClick", 5, 5, 2)
                               Dim T = PaginaGraph(0).Oggetto(0).KeyTouch(0)
                               Programma.Ris("touch", T.Macro(0) & " " & T.PaginaDATA(0) & " " & String.Join(" ", M.dgvLinkPagina.Rows(0).Cells.Cast(Of DataGridViewCell).Skip(1).Take(3).Select(Function(C) C.Value)))
                           End Sub
    End Sub
End Class
