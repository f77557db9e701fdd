' Resets the editor to an empty project after the user confirms the new-project and
' project-options dialogs, then rebuilds every shared project list from scratch. NuovoProgetto
' drives the sequence and calls CreaNuovoProgetto, which fills the shared state. That state covers
' languages, display pages and alarms, the starter ladder networks, variables, function blocks and
' debug entries. AggiungiFunzione places a two-by-two function box into the network selected by
' IdNet or the function block selected by IdFB. When the target has no ladder editing,
' ScriviListaIstruzioniVuota writes the same starter program as an instruction-list text file
' instead.
Option Compare Text

Imports System.IO

Partial Module Funzioni_Programma
    '***************************************
    'NUOVO PROGETTO
    '***************************************
    Sub NuovoProgetto()
        Try
            'si crea un nuovo progetto pulito, se richiesto dall'Utente...
            If MDIMain.Visible Then MDIMain.TimerLampeggio.Enabled = False
            ' The flashing timer is stopped while the modal dialog is open and restarted after it,
            ' and only when the main window is visible.
            frmNuovo.ShowDialog()
            If MDIMain.Visible Then MDIMain.TimerLampeggio.Enabled = True
            If FlgOK Then
                FlgNewPrj = True
                FileName = String.Empty
                NomeElencoVarDebug = String.Empty
                ' FileName was cleared just above, so the title shows only the application title
                ' until the project is saved.
                MDIMain.Text = My.Application.Info.Title & (If(FileName = String.Empty, String.Empty, " : " & FileName))
                If Terminale.Microprocessore.Contains("ARM") Then Terminale.BackgroundAlarm = True
                If Terminale.CanOpen Then
                    For i As Byte = 0 To 5
                        ' Each of the six CAN timer entries, indexes 0 to 5, gets the text "10".
                        Terminale.TimerVarExtCOM(i) = "10"
                    Next
                End If
                frmOpzioniProgetto.dgvVariabiliEsterne.Rows.Clear()
                frmOpzioniProgetto.dgvNodi.Rows.Clear()
                frmOpzioniProgetto.dgvVarConfCAN.Rows.Clear()
                frmOpzioniProgetto.CheckButtonGenerale.Checked = True
                '...poi si inseriscono le opzioni di configurazione del progetto...
                frmOpzioniProgetto.ShowDialog()
                ' FlgNewPrj stays true only while the options dialog is shown, so that dialog can
                ' tell it is configuring a new project.
                FlgNewPrj = False
                CreaNuovoProgetto()
                ImpostaInterfacciaDLC(False)
                InizializzaCanaliENCO()
                InizializzaCanaliPID()
                InizializzaProgrammiSettimanali()
                InizializzaLog()
                InizializzaUndo()
                ' ChangeMode is entered only after all the initialisers above have run on the
                ' fresh project.
                If FlgChangeMode Then ChangeMode()
                If NumColors = 65536 Then frmGestioneFont.ShowDialog()
            End If
        Catch ex As Exception
            ' Any exception is shown with caption ResourcesLang(112), and the steps that already
            ' ran stay in effect.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Sub ChangeMode()
        ' Saving repeats until it leaves a non-empty FileName, and the project is then reloaded
        ' from that file.
        Do : SalvaProgetto(FileName, False, False) : Loop Until FileName <> String.Empty
        ApriProgettoEsistente(FileName, False)
        FlgChangeMode = False
    End Sub
    Private Sub CreaNuovoProgetto()
        ScriviListaIstruzioniVuota()
        'Alla prima creazione c'è solo il logo in italiano
        Lingue = New List(Of String) : Lingue.Clear() : Lingue.Add("Italiano") : SelLang = 0 : MDIMain.AggiornaElencoLingue()
        'Allarmi di default: INIT (=0), CYCLE(=1), SHUTDOWN(=2), EMERGENCY(=3)
        If Terminale.Display.ToUpper <> "NONE" Then
            If Terminale.Display.ToUpper = "TEXT" Then
                PaginaText = New List(Of StrutturaPaginaText)
                PaginaText.Clear()
                'Menu & Page 0
                AggiungiPagina(0)
                AllarmeText = New List(Of StrutturaAllarmeText)
                AllarmeText.Clear()
            Else
                PaginaGraph = New List(Of StrutturaPaginaGrafica)
                PaginaGraph.Clear()
                'Menu & Page 0
                AggiungiPagina(0)
                AllarmeGraph = New List(Of StrutturaAllarmeGrafico)
                AllarmeGraph.Clear()
            End If
            ' Alarm 0 exists whenever a display is present, and alarms 1 to 3 are added only for a
            ' PLC whose ladder is not interpreted. The loop below needs all four indexes.
            AggiungiAllarme(0)
            If Terminale.Plc And Not Terminale.LadderInterpretato Then
                AggiungiAllarme(1)
                AggiungiAllarme(2)
                AggiungiAllarme(3)
                Dim Txt() As String
                For i As Integer = 0 To 3
                    If Terminale.Display.ToUpper = "TEXT" Then
                        Txt = New String() {"***/***", StrDup(Terminale.NumCols - 7, " "), "Fixed Alarm ", i.ToString, StrDup(Terminale.NumCols - 13, " ")}
                        AllarmeText(i).Testo(0) = String.Concat(Txt)
                        AllarmeText(i).NomeAllarme = "Fixed Alarm " & i.ToString & "  "
                    Else
                        AllarmeGraph(i).NomeAllarme = "Fixed Alarm " & i.ToString & "  "
                    End If
                Next
            End If
        End If
        '***********
        '   LADDER
        '***********
        Network = New List(Of StrutturaNetwork)
        Network.Clear()
        If Terminale.Plc And Terminale.Programmazione Then
            CursoreLadder = New StrutturaCursoreDisplay
            For i As Integer = 0 To 2
                MDIMain.AggiungiNetwork(i)
                ' CreaRigaVuotaComponenti is called for three row indexes, starting at the current
                ' component count of network IdNet.
                For i2 As Integer = Network(IdNet).Componenti.Count To Network(IdNet).Componenti.Count + 2
                    MDIMain.CreaRigaVuotaComponenti(2, i2, False)
                Next
            Next
            'Settiamo il rung Network 0 = Main
            IdNet = 1
            Network(0).Titolo = ResourcesLang(501)
            Network(0).Commento = ResourcesLang(1118)
            'Settiamo il rung network 1 = END
            Network(1).Titolo = ResourcesLang(862)
            Network(1).Commento = "END & SBR INITIALIZE"
            Network(1).CommentiLinea(1) = ResourcesLang(862)
            ' The END box takes rows 1–2 of network 1 and the SBR INITIALIZE box takes rows 3–4,
            ' both at columns 0–1.
            AggiungiFunzione(2, "END", String.Empty, 1)
            Network(1).CommentiLinea(5) = ResourcesLang(502)
            AggiungiFunzione(2, "SBR", "INITIALIZE", 3)
            'Settiamo il rung Network 2 = ENDSBR
            Network(2).Titolo = ResourcesLang(503)
            Network(2).Commento = ResourcesLang(1119)
            ' IdNet is still 1 here, so this ENDSBR box goes into rows 6–7 of network 1.
            AggiungiFunzione(2, "ENDSBR", String.Empty, 6)
            '+++++++++++++++++++++++++++
            IdNet = 0
        End If
        '**************************
        '   SIMBOLICI & VARIABILI
        '**************************
        'struttura contenente i simbolici inseriti dall'utente e per il connect.
        'Poi, aggiungo i simbolici fissi
        ElencoVariabili = New List(Of StrutturaVariabile)
        ElencoVariabili.Clear()
        ImpostaSimboliciFissi()
        If Terminale.Plc And Terminale.Programmazione Then
            '************************
            '   FUNCTION BLOCK & SBR
            '************************
            'struttura per la gestione dei Function Block
            Funzioni_Ladder.InizializzaFunctionBlock()
            '+++++++++++++++++++++++++++++++++++++++++
        Else
            ' Without ladder programming the function block list is simply left empty.
            FunctionBlock = New List(Of StrutturaFunctionBlock)
            FunctionBlock.Clear()
        End If
        '****************
        '   DATA DEBUGGER
        '****************
        If VERSIONE_PROGRAMMA = 1 Then
            ImpostaDataDebuggerIniziali()
        End If
    End Sub
    ''' <summary>
    ''' Creates 170 debug entries whose addresses run from FirstData to FirstData+169, joined to
    ''' "DATA" by Separatore. PadLeft(2) only changes values below 10; with FirstData 0, for
    ''' example, index 5 becomes "05".
    ''' </summary>
    Sub ImpostaDataDebuggerIniziali(Optional ByVal FirstData As Integer = 1000)
        ElencoDebug = New List(Of StrutturaVarDebug)
        For i As Integer = 0 To 169
            ElencoDebug.Add(New StrutturaVarDebug)
            ElencoDebug(i).Indirizzo = "DATA" & Separatore & ((i + FirstData).ToString.PadLeft(2, "0"c))
        Next
    End Sub
    ''' <summary>
    ''' Fills a 2×2 cell block whose top-left cell is at (IniRowFun, IniColFun). SV 2 targets
    ''' Network(IdNet), and any other value targets FunctionBlock(IdFB). Every cell gets the name,
    ''' Data(0) and Strumento 6.
    ''' </summary>
    Public Sub AggiungiFunzione(ByVal SV As Integer, ByVal NameFun As String, ByVal Dato_0 As String, ByVal IniRowFun As Integer, Optional ByVal IniColFun As Integer = 0)
        Dim CellaN As StrutturaComponente, Contatore As Integer = 1
        For r As Integer = IniRowFun To IniRowFun + 1
            For c As Integer = IniColFun To IniColFun + 1
                If SV = 2 Then
                    CellaN = Network(IdNet).Componenti(r)(c)
                Else
                    CellaN = FunctionBlock(IdFB).Componenti(r)(c)
                End If
                With CellaN
                    .Indirizzo = NameFun
                    .Data(0) = Dato_0
                    .Strumento = 6
                    ' Contatore numbers the cells in row-major order: 1 top-left, 2 top-right, 3
                    ' bottom-left, 4 bottom-right.
                    .CasellaFunzione = Contatore
                    'Si inseriscono le Connessioni
                    If r = IniRowFun Then
                        .BitMap = If(c = IniColFun, TipoComponente.FunzSuDestraMaet, TipoComponente.ConnSuDestraMaetSUDX)
                    Else
                        .BitMap = If(c = IniColFun, TipoComponente.FunzSuDestraGiuMa, TipoComponente.ConnSuSinMaNoSOTTOGIU)
                    End If
                    If SV = 2 Then
                        ' Flags are set on the cell read back from the list, using the bitmap just
                        ' chosen for that corner.
                        Funzioni_Ladder.Set_Flags(.BitMap, Network(IdNet).Componenti(r)(c))
                    Else
                        Funzioni_Ladder.Set_Flags(.BitMap, FunctionBlock(IdFB).Componenti(r)(c))
                    End If
                End With
                CellaN = Nothing
                Contatore += 1
            Next
        Next
    End Sub
    Sub ScriviListaIstruzioniVuota()
        FileWriter = Nothing
        If Terminale.Plc And Not Terminale.Programmazione Then
            ' Only a PLC target without ladder programming gets this file, and any existing file
            ' at this path is overwritten.
            FileWriter = New StreamWriter(WorkDirectory & "\Resources\" & "TmpIstructionList.txt")
            FileWriter.WriteLine(String.Empty)
            ' The lines mirror the three starter networks: the Main header, END, SBR INITIALIZE,
            ' its comment, ENDSBR and the last network's header.
            FileWriter.WriteLine("; " & ResourcesLang(501) & " : " & ResourcesLang(1118))
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine(vbTab & "END")
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine(vbTab & "SBR   INITIALIZE")
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("; " & ResourcesLang(502))
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine(vbTab & "ENDSBR")
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("; " & ResourcesLang(503) & " : " & ResourcesLang(1119))
            FileWriter.WriteLine(String.Empty)
            FileWriter.Close()
            ' FileWriter ends as Nothing on both paths.
            FileWriter = Nothing
        End If
    End Sub
End Module
