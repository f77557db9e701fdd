Imports System.Drawing
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Several objects of a graphic page with the cursor tool: selecting them, aligning them, their drawing order.</summary>
Public Class Oggetti

    Private Shared Function Elenco() As String
        Return String.Join("|", PaginaGraph(IdPag).Oggetto.Select(Function(O) O.Tipo & ":" & O.X & "," & O.Y & "," & O.Width & "," & O.Height))
    End Function

    ''' <summary>A click on the page as a user does it: the pointer passes over the point first (the canvas sets its cursor
    ''' then), is pressed and released there.</summary>
    Private Shared Sub Clic(X As Integer, Y As Integer)
        Dim P = LogicPaint.My.MyProject.Forms.MDIMain.picPagineGraph
        P.GetType().GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {New MouseEventArgs(MouseButtons.None, 0, CInt(X * nZoom), CInt(Y * nZoom), 0)})
        Pagine.Trascina(X, Y, X, Y)
    End Sub

    ''' <summary>A rectangle dragged round three objects selects them all and enables the alignment buttons; a Shift-click
    ''' on one of them makes it the reference; left and bottom alignment move the others to its left and bottom edges
    ''' (the button spec of the page view is the checked one).</summary>
    <Fact>
    Public Sub SelezioneERiquadroEAllineamento()
        Dim R = Programma.Esegui(AddressOf ScenarioAllinea)
        Assert.Equal("0,1,2 True", R("selezione"))
        Assert.Equal("1,0,2", R("riferimento"))
        Assert.Equal("6:70,50,40,20|7:70,40,20,30|6:70,50,70,20", R("allineati"))
    End Sub

    Public Shared Sub ScenarioAllinea()
        Programma.NuovoProgetto("GTS_240")
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsmToolRettangoloVuoto.PerformClick() : Pagine.Trascina(10, 10, 50, 30)
                               M.tsmToolRettangoloPieno.PerformClick() : Pagine.Trascina(70, 40, 90, 70)
                               M.tsmToolRettangoloVuoto.PerformClick() : Pagine.Trascina(30, 80, 100, 100)
                               M.tsmToolCursore.PerformClick() : Pagine.Trascina(5, 5, 120, 120)
                               Programma.Ris("selezione", String.Join(",", OggettiSelezionati) & " " & M.tsbAllineaGraficoSX.Enabled)
                               Programma.Premi(M, Keys.ShiftKey Or Keys.Shift) : Clic(75, 50)
                               Programma.Ris("riferimento", String.Join(",", OggettiSelezionati))
                               M.tsbAllineaGraficoSX.PerformClick()
                               M.tsbAllineaGraficoGIU.PerformClick()
                               Programma.Ris("allineati", Elenco())
                           End Sub
    End Sub

    ''' <summary>Drawing order on a 65536-colour page: a rectangle drawn over a text hides it; sent to the back it goes
    ''' first in the list and the text's background shows over it; brought to the front it hides the text again.</summary>
    <Fact>
    Public Sub PrimoESecondoPiano()
        Dim R = Programma.Esegui(AddressOf ScenarioPiano)
        Assert.Equal("1 True FFFFFFFF", R("sopra"))
        Assert.Equal("7|2 0 FF000000", R("dietro"))
        Assert.Equal("2|7 1 FFFFFFFF", R("davanti"))
    End Sub

    Public Shared Sub ScenarioPiano()
        Programma.NuovoProgetto("KS_667")
        Programma.Gestori.Add(AddressOf Pagine.Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Dim Stato = Function() String.Join("|", PaginaGraph(IdPag).Oggetto.Select(Function(O) O.Tipo)) & " " & OggettiSelezionati(0) & " " &
                                                      DirectCast(M.picPagineGraph.Image, Bitmap).GetPixel(CInt(40 * nZoom), CInt(20 * nZoom)).ToArgb.ToString("X")
                               M.tsmToolTesto.PerformClick() : Pagine.Trascina(25, 17, 25, 17)
                               M.tsmToolRettangoloPieno.PerformClick() : Pagine.Trascina(10, 10, 60, 40)
                               M.tsmToolCursore.PerformClick() : Clic(12, 12)
                               Programma.Ris("sopra", OggettiSelezionati(0) & " " & M.tsbSecondoPiano.Enabled & " " & Stato().Split(" "c)(2))
                               M.tsbSecondoPiano.PerformClick()
                               Programma.Ris("dietro", Stato())
                               M.tsbPrimoPiano.PerformClick()
                               Programma.Ris("davanti", Stato())
                           End Sub
    End Sub

End Class
