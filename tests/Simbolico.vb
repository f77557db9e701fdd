Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>The symbolic editor: symbolic names given to PLC operands and followed by variables and ladder
''' contacts, csv export and import of the symbol table, the symbol lock; run in a new project for a terminal with PLC.</summary>
Public Class Simbolico
    Private Shared ReadOnly Property M As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    ''' <summary>What the user does in the editor when it opens; when it opens again after Applica it is left with Esci.</summary>
    Private Shared Azione As Action(Of LogicPaint.frmEditorSimbolico)
    ''' <summary>The csv file, in a folder of its own (a small folder: Mono's file dialog lists it at once).</summary>
    Private Shared FileCsv As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "lp_simb_" & Guid.NewGuid().ToString("N"))).FullName, "simboli.csv")

    Private Shared Function Tutti(C As Control) As IEnumerable(Of Control)
        Return C.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function

    ''' <summary>New project for Terminale; the editor is driven by Azione, the file dialogs get FileCsv, the bit symbol
    ''' window names bit 3 BIT_TRE, the other dialogs are accepted (Pagine.Rispondi).</summary>
    Private Shared Sub Prepara(Terminale As String, Lavoro As Action)
        Programma.NuovoProgetto(Terminale)
        Programma.Gestori.Add(Function(F)
                                  AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
                                  Select Case True
                                      Case TypeOf F Is LogicPaint.frmEditorSimbolico
                                          Dim A = Azione : Azione = Nothing
                                          If A Is Nothing Then DirectCast(F, LogicPaint.frmEditorSimbolico).btnAnnulla.PerformClick() Else A(DirectCast(F, LogicPaint.frmEditorSimbolico))
                                      Case TypeOf F Is LogicPaint.frmSimbolicoBIT
                                          DirectCast(F, LogicPaint.frmSimbolicoBIT).dgvEditorSimbolico.Item(1, 3).Value = "BIT_TRE"
                                          DirectCast(F, LogicPaint.frmSimbolicoBIT).btnOK.PerformClick()
                                      Case F.GetType().FullName.StartsWith("System.Windows.Forms.") AndAlso F.AcceptButton IsNot Nothing AndAlso Tutti(F).OfType(Of ComboBox).Any()
                                          Tutti(F).OfType(Of ComboBox).Last(Function(x) x.GetType() Is GetType(ComboBox)).Text = FileCsv
                                          F.AcceptButton.PerformClick()
                                      Case Else : Return Pagine.Rispondi(F)
                                  End Select
                                  Return True
                              End Function)
        Programma.Lavoro = Lavoro
    End Sub

    ''' <summary>Opens the editor from the Esegui menu; Fai is what the user does in it.</summary>
    Private Shared Sub Editor(Fai As Action(Of LogicPaint.frmEditorSimbolico))
        Azione = Fai
        M.tsmEditorSimbolico.PerformClick()
    End Sub

    ''' <summary>Types Testo into column Col (1 symbol, 2 comment) of the row of Indirizzo in the grid shown.</summary>
    Private Shared Sub Scrivi(E As LogicPaint.frmEditorSimbolico, Indirizzo As String, Testo As String, Optional Col As Integer = 1)
        Dim G = E.dgvEditorSimbolico
        G.CurrentCell = G.Item(Col, Riga(E, Indirizzo))
        G.BeginEdit(True)
        G.EditingControl.Text = Testo
        G.EndEdit()
    End Sub

    Private Shared Function Riga(E As LogicPaint.frmEditorSimbolico, Indirizzo As String) As Integer
        Return E.dgvEditorSimbolico.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(0).Value) = Indirizzo.Replace(".", Separatore)).Index
    End Function

    ''' <summary>A click on cell (Col, row of Indirizzo) of the editor's grid.</summary>
    Private Shared Sub Clicca(E As LogicPaint.frmEditorSimbolico, Indirizzo As String, Col As Integer)
        Dim G = E.dgvEditorSimbolico
        G.CurrentCell = G.Item(Col, Riga(E, Indirizzo))
        G.GetType().GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {New DataGridViewCellEventArgs(Col, G.CurrentCell.RowIndex)})
    End Sub

    Private Shared Function Simb(Indirizzo As String) As String
        Return ElencoOperandi(IdOperandi(Indirizzo.Replace(".", Separatore))).Simbolico
    End Function

    ''' <summary>A name given in the editor shows in the variable list and on a ladder contact; moved to another operand,
    ''' the variable and the contact follow it.</summary>
    <Fact>
    Public Sub NomeUsatoESeguito()
        Dim R = Programma.Esegui(AddressOf ScenarioNome)
        Assert.Equal("DATA_00 VELOCITA|INP_00 MARCIA", R("nome"))
        Assert.Equal("DATA_20 VELOCITA|INP_01 MARCIA", R("spostato"))
    End Sub

    Public Shared Sub ScenarioNome()
        Prepara("GTS_240", Sub()
                               Pagine.Testo = "VAR_A" : M.btnAggiungiVar.PerformClick()
                               ' a contact INP_00 on cell 0,0 of the ladder
                               M.Bounds = New Drawing.Rectangle(0, 0, 1280, 1000)
                               LogicPaint.Funzioni_Programma.PagineAllarmiPLC(2)
                               Application.DoEvents()
                               Programma.Gestori.Insert(0, Function(F)
                                                               If Not TypeOf F Is LogicPaint.FrmInsertComp Then Return False
                                                               Dim I = DirectCast(F, LogicPaint.FrmInsertComp)
                                                               I.TabIndirizzo.SelectedTab = I.TabPageOther
                                                               I.txtIndirizzo.Text = "INP" & Separatore & "00"
                                                               I.btnOK.PerformClick()
                                                               Return True
                                                           End Function)
                               M.tsbContAperto.PerformClick()
                               Pagine.Mouse(M.dgvNetwork, "OnMouseDown", M.dgvNetwork.RowHeadersWidth + 10, M.dgvNetwork.ColumnHeadersHeight + 10)
                               M.tsbCursore.PerformClick()
                               Dim K = Network(IdNet).Componenti(0)(0)
                               Dim Visto = Sub(Chiave As String) Programma.Ris(Chiave, M.lwVariabili.Items(0).SubItems(3).Text & " " & M.lwVariabili.Items(0).SubItems(4).Text & "|" & K.Indirizzo & " " & K.Data(0))
                               Editor(Sub(E)
                                          Scrivi(E, "DATA.00", "VELOCITA")
                                          E.chkINPUT.PerformClick()
                                          Scrivi(E, "INP.00", "MARCIA")
                                          E.btnOK.PerformClick()
                                      End Sub)
                               Visto("nome")
                               Editor(Sub(E)
                                          Scrivi(E, "DATA.00", "") : Scrivi(E, "DATA.20", "VELOCITA")
                                          E.chkINPUT.PerformClick()
                                          Scrivi(E, "INP.00", "") : Scrivi(E, "INP.01", "MARCIA")
                                          E.btnOK.PerformClick()
                                      End Sub)
                               Visto("spostato")
                           End Sub)
    End Sub

    ''' <summary>Exported to csv, then changed in the editor, the table imported back gives again the names, the comment
    ''' and the bit symbols, and Applica keeps them.</summary>
    <Fact>
    Public Sub EsportaImportaCsv()
        Dim R = Programma.Esegui(AddressOf ScenarioCsv)
        Assert.Equal("DATA_00;VELOCITA", R("file"))
        Assert.Equal("ALTRO|0", R("cambiato"))
        Assert.Equal("VELOCITA|giri al minuto|BIT_TRE", R("importato"))
        Assert.Equal("VELOCITA", R("applicato"))
    End Sub

    Public Shared Sub ScenarioCsv()
        Prepara("GTS_240", Sub()
                               LogicPaint.My.MySettings.Default.FileEsporta = FileCsv ' the folder of a previous export
                               Editor(Sub(E)
                                          Scrivi(E, "DATA.00", "VELOCITA")
                                          Scrivi(E, "DATA.00", "giri al minuto", 2)
                                          Clicca(E, "DATA.00", 3) ' Aggiungi: a bit symbol list for DATA_00
                                          Clicca(E, "DATA.00", 4) ' Visualizza: bit 3 named BIT_TRE
                                          E.btnOK.PerformClick()
                                      End Sub)
                               Editor(Sub(E)
                                          E.btnEsportaSimbolici.PerformClick()
                                          Programma.Ris("file", File.ReadAllLines(FileCsv)(2))
                                          Scrivi(E, "DATA.00", "ALTRO")
                                          Clicca(E, "DATA.00", 3) ' Rimuovi
                                          Programma.Ris("cambiato", E.dgvEditorSimbolico.Item(1, 0).Value & "|" & ElencoBIT_DATA.Count)
                                          E.btnImportaSimbolici.PerformClick()
                                          Programma.Ris("importato", E.dgvEditorSimbolico.Item(1, 0).Value & "|" & E.dgvEditorSimbolico.Item(2, 0).Value & "|" & If(ElencoBIT_DATA.ContainsKey("DATA" & Separatore & "00"), ElencoBIT_DATA("DATA" & Separatore & "00")(3).Simbolico, "-"))
                                          E.btnOK.PerformClick()
                                      End Sub)
                               Programma.Ris("applicato", Simb("DATA.00"))
                           End Sub)
    End Sub

    ''' <summary>Bad lines in an imported csv: a line with no separator and an unknown address each stop the import with
    ''' an error naming the line; the lines before stay, those after are not read. A line with an empty value clears the
    ''' symbol, with no warning of a duplicate.</summary>
    <Fact>
    Public Sub ImportaRigheErrate()
        Dim R = Programma.Esegui(AddressOf ScenarioRigheErrate)
        Assert.Contains(">RIGA SENZA SEPARATORE<", R("senza separatore"))
        Assert.Equal("MOTORE|", R("senza separatore righe"))
        Assert.Contains("PIPPO : POMPA", R("indirizzo ignoto"))
        Assert.Equal("|", R("valore vuoto righe"))
        Assert.DoesNotContain("Simbolico non valido", R("valore vuoto"))
    End Sub

    Public Shared Sub ScenarioRigheErrate()
        Prepara("GTS_240", Sub()
                               LogicPaint.My.MySettings.Default.FileEsporta = FileCsv
                               Dim Importa = Sub(Righe As String(), Chiave As String)
                                                 File.WriteAllLines(FileCsv, {"[Simbolici]"}.Concat(Righe))
                                                 Editor(Sub(E)
                                                            Programma.Visti.Clear()
                                                            E.btnImportaSimbolici.PerformClick()
                                                            Programma.Ris(Chiave, String.Join(" | ", Programma.Visti))
                                                            Programma.Ris(Chiave & " righe", E.dgvEditorSimbolico.Item(1, 5).Value & "|" & E.dgvEditorSimbolico.Item(1, 6).Value)
                                                            E.btnAnnulla.PerformClick()
                                                        End Sub)
                                             End Sub
                               Importa({"DATA_05;MOTORE", "RIGA SENZA SEPARATORE", "DATA_06;POMPA"}, "senza separatore")
                               Importa({"PIPPO;POMPA"}, "indirizzo ignoto")
                               Importa({"DATA_05;MOTORE", "DATA_05;"}, "valore vuoto")
                           End Sub)
    End Sub

    ''' <summary>The lock (Simbolici bloccati) set in the editor stays on when it opens again, with the grid and Applica
    ''' off, and fixed symbols are refused with message 1292.</summary>
    <Fact>
    Public Sub BloccoSimbolici()
        Dim R = Programma.Esegui(AddressOf ScenarioBlocco)
        Assert.Equal("Simbolici bloccati False False", R("editor"))
        Assert.Equal("", R("fissi"))
        Assert.Contains("I simbolici sono bloccati! Sbloccarli dall'editor simbolico.", R("visti"))
    End Sub

    Public Shared Sub ScenarioBlocco()
        Prepara("KS_667", Sub()
                              Editor(Sub(E)
                                         E.chkBloccoSimbolici.Checked = False
                                         E.btnAnnulla.PerformClick()
                                     End Sub)
                              Editor(Sub(E)
                                         Programma.Ris("editor", E.chkBloccoSimbolici.Text & " " & E.dgvEditorSimbolico.Enabled & " " & E.btnOK.Enabled)
                                         E.btnAnnulla.PerformClick()
                                     End Sub)
                              ElencoOperandi(IdOperandi("SYS" & Separatore & "03")).Simbolico = ""
                              M.tsmImpostaSimboliciFissi.PerformClick()
                              Programma.Ris("fissi", Simb("SYS.03"))
                          End Sub)
    End Sub
End Class
