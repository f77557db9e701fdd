Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

Public Class Avvio
    ''' <summary>The start loads the Italian texts, rewrites the instruction list file and opens the start dialog
    ''' over the main window; E there ends the program.</summary>
    <Fact>
    Public Sub AvvioApreSceltaInizialeEdEsceConE()
        ' Esegui fails with a timeout if E leaves the program running.
        Dim R = Programma.Esegui(AddressOf ScenarioAvvio, 60)
        Assert.Equal("True", R("testi"))
        Assert.Equal("Nuovo progetto [ N ]|Apri progetto [ A ]|Esci [ E ]", R("pulsanti"))
        Assert.Equal("True", R("lista"))
        Assert.False(R.ContainsKey("visti"))
    End Sub

    Public Shared Sub ScenarioAvvio()
        Dim Lista As String = Path.Combine(Application.StartupPath, "Resources", "TmpIstructionList.txt")
        File.Delete(Lista)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmSceltaIniziale Then Return False
                                  Dim S = DirectCast(F, LogicPaint.frmSceltaIniziale)
                                  Programma.Ris("testi", ResourcesLang.ContainsKey(0) AndAlso ResourcesLang.ContainsKey(1455) AndAlso LogicPaint.My.MyProject.Forms.MDIMain.Visible)
                                  Programma.Ris("pulsanti", S.btnNuovo.Text & "|" & S.btnApri.Text & "|" & S.btnEsci.Text)
                                  Programma.Ris("lista", File.Exists(Lista))
                                  Console.Out.Flush()
                                  Programma.Premi(S, Keys.E)
                                  Return True
                              End Function)
    End Sub

    ''' <summary>New [N] makes a project for the chosen terminal model and opens its first page.</summary>
    <Fact>
    Public Sub NuovoProgettoApreLaPrimaPagina()
        Dim R = Programma.Esegui(AddressOf ScenarioNuovo)
        Assert.Equal("GTS_240|1|0", R("progetto"))
    End Sub

    Public Shared Sub ScenarioNuovo()
        Programma.NuovoProgetto("GTS_240")
        Programma.Lavoro = Sub() Programma.Ris("progetto", Terminale.Nome & "|" & PaginaGraph.Count & "|" & IdPag)
    End Sub
End Class
