' Handles the editor commands that insert, append, bulk-add and delete pages, alarms, networks and
' function blocks, manages the project's language list, and duplicates a graphic object from the
' cut/copy buffer. Each command handler first returns if ModificheAttive(False) is false, then
' branches on SelectView: 0 means pages, 1 alarms, 2 networks, and any other value function
' blocks. Count limits are checked by the CheckNum functions, and every change is wrapped between
' SalvaUndo(..., True) and SalvaUndo(..., False). The text or graphic collections are chosen by
' comparing Terminale.Display with "TEXT", and Option Compare Text makes that comparison
' case-insensitive even where ToUpper is not applied.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit
Imports System.IO.Ports
Imports System.Resources
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Partial Public Class MDIMain
    Inherits KryptonForm

#Region "Funzioni Aggiunta/Rimozione Pagine, Allarmi, Network"
    ''' <summary>
    ''' Fills NewObj field by field from the buffer entry stored under IdO, rebuilding the nested
    ''' text, touch-key and drop-down menu structures instead of sharing them. Lists on NewObj are
    ''' appended to, so the index i of the copy matches the source only if NewObj's KeyTouch and
    ''' ItemMenuTendina lists start empty.
    ''' </summary>
    Private Sub IncollaOggettoGrafico(ByVal NewObj As StrutturaOggetto, ByVal IdO As Integer)
        ' Obj is only read here; the buffer entry itself is not changed by the copy.
        Dim Obj As StrutturaOggetto = TagliaCopiaIncollaOggetti(IdO)
        '
        'Duplica l'oggetto in modo completo
        NewObj.Tipo = Obj.Tipo
        NewObj.Modo = Obj.Modo
        NewObj.X = Obj.X
        NewObj.Y = Obj.Y
        NewObj.Width = Obj.Width
        NewObj.Height = Obj.Height
        '
        For k As Integer = 0 To 7
            ' The eight entries are copied one by one into NewObj's own Spicchi, so both objects
            ' need at least eight slots.
            NewObj.Spicchi(k) = Obj.Spicchi(k)
        Next
        '
        NewObj.Spessore = Obj.Spessore
        NewObj.Grandezza = Obj.Grandezza
        NewObj.BOX = Obj.BOX
        NewObj.LAMPEGGIO = Obj.LAMPEGGIO
        NewObj.COL_DINAMICO = Obj.COL_DINAMICO
        NewObj.ForeColor = Obj.ForeColor
        NewObj.BackColor = Obj.BackColor
        NewObj.BoxColor = Obj.BoxColor
        NewObj.GraphColor = Obj.GraphColor
        NewObj.FontText = Obj.FontText
        NewObj.IdVar = Obj.IdVar
        '
        'StrutturaTestoGraph
        NewObj.Testo = New Dictionary(Of Integer, StrutturaTestoGraph)
        '
        For i As Integer = 0 To Obj.Testo.Keys.Count - 1
            NewObj.Testo.Add(i, New StrutturaTestoGraph)
            NewObj.Testo(i).Testo = Obj.Testo(i).Testo
            NewObj.Testo(i).ForeColor = Obj.Testo(i).ForeColor
            NewObj.Testo(i).BackColor = Obj.Testo(i).BackColor
            NewObj.Testo(i).FontText = Obj.Testo(i).FontText
            NewObj.Testo(i).X_Lang = Obj.Testo(i).X_Lang
            NewObj.Testo(i).Y_Lang = Obj.Testo(i).Y_Lang
            NewObj.Testo(i).Dim_Lang = Obj.Testo(i).Dim_Lang
        Next
        '
        'il carattere standard va selezionato dalla lista dei caratteri TTF
        NewObj.DimCarattere = Obj.DimCarattere
        NewObj.FormaCursore = Obj.FormaCursore
        '
        NewObj.DataSavePos = Obj.DataSavePos
        '
        'Imposta un nuovo codice solo se si copia un pulsante touch screen
        NewObj.Code = If(FlgTaglia OrElse Obj.Tipo <> Enum_Oggetto.IND_PULSANTE_TOUCH_SCREEN,
                         Obj.Code, CercaPrimoKEYCODE_Disponibile(-1, -1))
        '
        For i As Integer = 0 To Obj.KeyTouch.Count - 1
            '
            NewObj.KeyTouch.Add(New StrutturaPulsanteTouch)
            '
            'Duplica il pulsante/spia puntato
            '
            'StrutturaTestoKeyTouch
            For j As Integer = 0 To Obj.KeyTouch(i).TextTouch.Count - 1
                ' New TextTouch entries are added only past what the freshly created
                ' StrutturaPulsanteTouch already holds, so any entries its constructor creates are
                ' reused and overwritten.
                If j >= NewObj.KeyTouch(i).TextTouch.Count Then NewObj.KeyTouch(i).TextTouch.Add(New StrutturaTestoKeyTouch)
                '
                For z As Integer = 0 To Obj.KeyTouch(i).TextTouch(j).Testo.Keys.Count - 1
                    ' The inner Testo entries are assigned, not added, so each
                    ' StrutturaTestoKeyTouch on the copy must already contain an entry for every
                    ' index 0 to Count - 1 of the source.
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).Testo = Obj.KeyTouch(i).TextTouch(j).Testo(z).Testo
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).ForeColor = Obj.KeyTouch(i).TextTouch(j).Testo(z).ForeColor
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).BackColor = Obj.KeyTouch(i).TextTouch(j).Testo(z).BackColor
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).FontText = Obj.KeyTouch(i).TextTouch(j).Testo(z).FontText
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).Width = Obj.KeyTouch(i).TextTouch(j).Testo(z).Width
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).X_Lang = Obj.KeyTouch(i).TextTouch(j).Testo(z).X_Lang
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).Y_Lang = Obj.KeyTouch(i).TextTouch(j).Testo(z).Y_Lang
                    NewObj.KeyTouch(i).TextTouch(j).Testo(z).Dim_Lang = Obj.KeyTouch(i).TextTouch(j).Testo(z).Dim_Lang
                Next
                '
                NewObj.KeyTouch(i).TextTouch(j).X = Obj.KeyTouch(i).TextTouch(j).X
                NewObj.KeyTouch(i).TextTouch(j).Y = Obj.KeyTouch(i).TextTouch(j).Y
                NewObj.KeyTouch(i).TextTouch(j).Height = Obj.KeyTouch(i).TextTouch(j).Height
                NewObj.KeyTouch(i).TextTouch(j).DimCarattere = Obj.KeyTouch(i).TextTouch(j).DimCarattere
                NewObj.KeyTouch(i).TextTouch(j).Modo = Obj.KeyTouch(i).TextTouch(j).Modo
                NewObj.KeyTouch(i).TextTouch(j).IdText = Obj.KeyTouch(i).TextTouch(j).IdText
            Next
            '
            For z As Integer = 0 To Obj.KeyTouch(i).TextMenu.Count - 1
                ' TextMenu entries are assigned by index without being added, so the new key must
                ' already have as many slots as the source.
                NewObj.KeyTouch(i).TextMenu(z) = Obj.KeyTouch(i).TextMenu(z)
            Next
            '
            NewObj.KeyTouch(i).IdKey = Obj.KeyTouch(i).IdKey
            ' When key names are fixed (NOMI_KEY_TOUCH_FISSI) and the object is a touch-screen
            ' button, each key gets the first free name on the current page IdPag. Unlike the key
            ' code, this happens after a cut as well as after a copy. Otherwise the name is
            ' copied.
            NewObj.KeyTouch(i).Nome = If(Obj.Tipo = Enum_Oggetto.IND_PULSANTE_TOUCH_SCREEN AndAlso NOMI_KEY_TOUCH_FISSI,
                                         CercaPrimoKEY_Disponibile(IdPag, -1), Obj.KeyTouch(i).Nome)
            NewObj.KeyTouch(i).StatoLed = Obj.KeyTouch(i).StatoLed
            NewObj.KeyTouch(i).Trasparente = Obj.KeyTouch(i).Trasparente
            ' Macros, target pages, bit values, PLC addresses, ports and images are pairs, and
            ' both elements 0 and 1 are copied.
            For j As Integer = 0 To 1
                NewObj.KeyTouch(i).Macro(j) = Obj.KeyTouch(i).Macro(j)
                NewObj.KeyTouch(i).PaginaDATA(j) = Obj.KeyTouch(i).PaginaDATA(j)
                NewObj.KeyTouch(i).ValoreBit(j) = Obj.KeyTouch(i).ValoreBit(j)
                NewObj.KeyTouch(i).IndPLC(j) = Obj.KeyTouch(i).IndPLC(j)
                NewObj.KeyTouch(i).PortaCOM(j) = Obj.KeyTouch(i).PortaCOM(j)
                NewObj.KeyTouch(i).Immagini(j) = Obj.KeyTouch(i).Immagini(j)
                NewObj.KeyTouch(i).ImagePointer(j) = Obj.KeyTouch(i).ImagePointer(j)
            Next
        Next
        '
        'StrutturaItemMenuTendina
        For i As Integer = 0 To Obj.ItemMenuTendina.Count - 1
            ' Each menu item is appended, and its TextMenu is filled key by key. A missing key j
            ' is first created with an empty string and then overwritten.
            NewObj.ItemMenuTendina.Add(New StrutturaItemMenuTendina)
            NewObj.ItemMenuTendina(i).NumSottomenu = Obj.ItemMenuTendina(i).NumSottomenu
            '
            For j As Integer = 0 To Obj.ItemMenuTendina(i).TextMenu.Count - 1
                If j >= NewObj.ItemMenuTendina(i).TextMenu.Count Then NewObj.ItemMenuTendina(i).TextMenu.Add(j, String.Empty)
                NewObj.ItemMenuTendina(i).TextMenu(j) = Obj.ItemMenuTendina(i).TextMenu(j)
            Next
        Next
        ' Only the local reference is cleared; the buffer entry stays available for further
        ' pastes.
        Obj = Nothing
    End Sub

    ''' <summary>
    ''' Inserts one element at the current position (IdPag, IdAlr, IdNet or IdFB). The early exits
    ''' all come before SalvaUndo(..., True), so no unmatched undo start is recorded.
    ''' </summary>
    Private Sub Inserisci(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmInserisci.Click, tsbInserisci.Click, _
        tsmiInserisci.Click
        Dim idP As Integer
        '
        If Not ModificheAttive(False) Then Exit Sub
        'In questo caso bisogna aggiungere una pagina,
        'o un allarme, o un network nella posizione scelta
        If SelectView = 0 Then
            If Not CheckNumPagine() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.InserisciPag, True)
            AggiungiPagina(IdPag)
        ElseIf SelectView = 1 Then
            If Not CheckNumAllarmi() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.InserisciPag, True)
            ' When ControllaAllarmiFissi(False) is true, the alarm is appended at the end instead
            ' of at IdAlr. For example, with 10 graphic alarms the call becomes
            ' AggiungiAllarme(10).
            If ControllaAllarmiFissi(False) Then
                idP = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
                AggiungiAllarme(idP)
            Else
                AggiungiAllarme(IdAlr)
            End If
        ElseIf SelectView = 2 Then
            If Not CheckNumNetwork() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.InserisciPag, True)
            AggiungiNetwork(IdNet)
        Else
            If Not CheckNumFunctionBlocks() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.InserisciPag, True)
            AggiungiFunctionBlock(IdFB, True)
        End If
        ' The selection tree is refreshed before the undo snapshot is closed, so the closing
        ' SalvaUndo sees the new element in place.
        AggiornaAlberoSelezione(True)
        SalvaUndo(Enum_Undo.InserisciPag, False)
    End Sub

    ''' <summary>
    ''' Appends one element at the end by passing the current count as the position. For example,
    ''' with 5 graphic pages the call is AggiungiPagina(5).
    ''' </summary>
    Private Sub Aggiungi(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAggiungi.Click, _
        tsmAggiungi.Click, tsmiAggiungi.Click
        Dim n As Integer
        '
        If Not ModificheAttive(False) Then Exit Sub
        'In questo caso bisogna aggiungere una pagina,
        'o un allarme, o un network in fondo
        If SelectView = 0 Then
            If Not CheckNumPagine() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.AggiungiPag, True)
            n = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
            AggiungiPagina(n)
        ElseIf SelectView = 1 Then
            If Not CheckNumAllarmi() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.AggiungiPag, True)
            n = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
            AggiungiAllarme(n)
        ElseIf SelectView = 2 Then
            If Not CheckNumNetwork() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.AggiungiPag, True)
            AggiungiNetwork(Network.Count)
        Else
            If Not CheckNumFunctionBlocks() Then Exit Sub
            '
            SalvaUndo(Enum_Undo.AggiungiPag, True)
            AggiungiFunctionBlock(FunctionBlock.Count, True)
        End If
        AggiornaAlberoSelezione(True)
        SalvaUndo(Enum_Undo.AggiungiPag, False)
    End Sub

    ''' <summary>
    ''' Asks how many elements to add, then adds them either at the end or at the current position,
    ''' depending on FlgInFondo. ImgBackRichiesta and the prompt texts have to be set before
    ''' ShowDialog, because frmRichiesta is reused for several kinds of request.
    ''' </summary>
    Private Sub AggiungiX(sender As System.Object, e As System.EventArgs) Handles tsmAggiungiX.Click, tsbAggiungiX.Click, tsmiAggiungiX.Click
        If Not ModificheAttive(False) Then Exit Sub
        '
        If SelectView = 0 Then
            If Not CheckNumPagine() Then Exit Sub
            '
            ImgBackRichiesta = 0
            frmRichiesta.lblRichiesta.Text = ResourcesLang(334)
            frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(143)
        ElseIf SelectView = 1 Then
            If Not CheckNumAllarmi() Then Exit Sub
            '
            ImgBackRichiesta = 1
            frmRichiesta.lblRichiesta.Text = ResourcesLang(335)
            frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(144)
        ElseIf SelectView = 2 Then
            If Not CheckNumNetwork() Then Exit Sub
            '
            ImgBackRichiesta = 2
            frmRichiesta.lblRichiesta.Text = ResourcesLang(686)
            frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(57)
        Else
            If Not CheckNumFunctionBlocks() Then Exit Sub
            '
            ImgBackRichiesta = 21
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1005)
            frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(57)
        End If
        '
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        frmRichiesta.ShowDialog()
        '
        If Risposta = String.Empty Then Exit Sub
        '
        SalvaUndo(Enum_Undo.AggiungiPag, True)
        '
        Dim N As Integer = Convert.ToInt32(Risposta)
        If SelectView = 0 Then
            ' The limit is checked again on every pass, so the loop stops early at the cap. For
            ' example, with 1998 pages and N = 5, two pages are added, and the third check fails
            ' at 2000 and shows the error.
            For k As Integer = 1 To N
                If Not CheckNumPagine() Then Exit For
                'In questo caso bisogna aggiungere una pagina,
                'o un allarme, o un network aggiungere N pagine, allarme, o network
                'nella posizione scelta
                If FlgInFondo Then
                    AggiungiPagina(If(Terminale.Display = "TEXT", PaginaText.Count, PaginaGraph.Count))
                Else
                    AggiungiPagina(IdPag)
                End If
            Next
        ElseIf SelectView = 1 Then
            For k As Integer = 1 To N
                If Not CheckNumAllarmi() Then Exit For
                'In questo caso bisogna aggiungere una pagina,
                'o un allarme, o un network aggiungere N pagine, allarme, o network
                'nella posizione scelta
                If FlgInFondo Then
                    AggiungiAllarme(If(Terminale.Display = "TEXT", AllarmeText.Count, AllarmeGraph.Count))
                Else
                    AggiungiAllarme(IdAlr)
                End If
            Next
        ElseIf SelectView = 2 Then
            For k As Integer = 1 To N
                If Not CheckNumNetwork() Then Exit For
                'In questo caso bisogna aggiungere una pagina,
                'o un allarme, o un network aggiungere N pagine, allarme, o network
                'nella posizione scelta
                If FlgInFondo Then
                    AggiungiNetwork(Network.Count)
                Else
                    AggiungiNetwork(IdNet)
                End If
            Next
        Else
            For k As Integer = 1 To N
                If Not CheckNumFunctionBlocks() Then Exit For
                'In questo caso bisogna aggiungere una pagina,
                'o un allarme, o un network aggiungere N pagine, allarme, o network
                'nella posizione scelta
                If FlgInFondo Then
                    AggiungiFunctionBlock(FunctionBlock.Count, True)
                Else
                    AggiungiFunctionBlock(IdFB, True)
                End If
            Next
        End If
        AggiornaAlberoSelezione(True)
        SalvaUndo(Enum_Undo.AggiungiPag, False)
    End Sub

    ''' <summary>
    ''' Deletes the current element through the routine for the active view, passing False.
    ''' CancellaX_Click passes True to the same routines instead. No undo step is recorded here.
    ''' </summary>
    Private Sub Cancella(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancellaSelezione.Click, tsmCancellaSelezione.Click, _
        tsmiCancella.Click
        If Not ModificheAttive(False) Then Exit Sub
        '
        If SelectView = 0 Then
            CancellaPagina(False)
        ElseIf SelectView = 1 Then
            CancellaAllarme(False)
        ElseIf SelectView = 2 Then
            CancellaNetwork(IdNet, False)
        Else
            CancellaFunctionBlock(IdFB, False)
        End If
        ' The tree is rebuilt after the delete so the selection reflects the shortened list.
        AggiornaAlberoSelezione(True)
    End Sub

    Private Sub CancellaX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancellaX.Click, tsmCancellaX.Click, tsmiCancellaX.Click
        If Not ModificheAttive(False) Then Exit Sub
        '
        If SelectView = 0 Then
            CancellaPagina(True)
        ElseIf SelectView = 1 Then
            CancellaAllarme(True)
        ElseIf SelectView = 2 Then
            CancellaNetwork(IdNet, True)
        Else
            CancellaFunctionBlock(IdFB, True)
        End If
        AggiornaAlberoSelezione(True)
    End Sub

#End Region

#Region "Funzioni Gestione Lingue"

    ''' <summary>
    ''' Counts the text or graphic pages. Below 2000 it returns True; at 2000 it shows an error and
    ''' returns False, which makes the callers stop.
    ''' </summary>
    Public Function CheckNumPagine() As Boolean
        Dim n As Integer = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
        If n < 2000 Then Return True
        MessageBox.Show(ResourcesLang(337), ResourcesLang(22) & " " & ResourcesLang(143), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Alarms are capped at 256, counted in the list that matches the display type.
    ''' </summary>
    Public Function CheckNumAllarmi() As Boolean
        Dim n As Integer = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
        If n < 256 Then Return True
        MessageBox.Show(ResourcesLang(336), ResourcesLang(22) & " " & ResourcesLang(144), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Networks are capped at 10000 and do not depend on the display type.
    ''' </summary>
    Public Function CheckNumNetwork() As Boolean
        If Network.Count < 10000 Then Return True
        MessageBox.Show(ResourcesLang(685), ResourcesLang(22) & " " & ResourcesLang(57), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Function blocks are capped at 1000.
    ''' </summary>
    Public Function CheckNumFunctionBlocks() As Boolean
        If FunctionBlock.Count < 1000 Then Return True
        MessageBox.Show(ResourcesLang(1004), ResourcesLang(22) & " " & ResourcesLang(1000), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Adds a language, up to 32 of them. The name is read through frmRichiesta and limited to 16
    ''' characters.
    ''' </summary>
    Public Sub tsmAggiungiLingua_Click(sender As Object, e As EventArgs) Handles tsmAggiungiLingua.Click
        Dim MaxLingue As Integer = 32
        '
        If Not ModificheAttive(False) Then Exit Sub
        '
        If Lingue.Count >= MaxLingue Then
            MessageBox.Show(ResourcesLang(342) & MaxLingue.ToString, ResourcesLang(344), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ImgBackRichiesta = 3
            frmRichiesta.Text = ResourcesLang(29)
            frmRichiesta.lblRichiesta.Text = ResourcesLang(345)
            frmRichiesta.txtRisposta.Text = String.Empty
            frmRichiesta.txtRisposta.MaxLength = 16
            frmRichiesta.ShowDialog()
            If Risposta <> String.Empty Then
                SalvaUndo(Enum_Undo.AggiungiLingua, True)
                ' The new name is appended and selected as the last index before
                ' AggiungiLinguaProgetto runs. For example, with 3 languages SelLang becomes 3,
                ' and AggiornaElencoLingue then shows it in tscbLingua.
                Lingue.Add(Risposta)
                SelLang = Lingue.Count - 1
                AggiungiLinguaProgetto()
                AggiornaElencoLingue()
                AggiornaDisplay()
                SalvaUndo(Enum_Undo.AggiungiLingua, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected language after confirmation, but refuses when it is the only one left.
    ''' </summary>
    Public Sub tsmEliminaLingua_Click(sender As Object, e As EventArgs) Handles tsmEliminaLingua.Click
        If Not ModificheAttive(False) Then Exit Sub
        '
        If Lingue.Count = 1 Then
            MessageBox.Show(ResourcesLang(327) & " " & Lingue(0).ToString, ResourcesLang(344), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        '
        If MessageBox.Show(ResourcesLang(343) & " [" & Lingue(SelLang).ToString & "]", ResourcesLang(30), _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            SalvaUndo(Enum_Undo.AggiungiLingua, True)
            ' EliminaLinguaProgetto runs while SelLang still holds the removed index. SelLang is
            ' then reset to 0 so that AggiornaElencoLingue gets an index that still exists.
            Lingue.RemoveAt(SelLang)
            EliminaLinguaProgetto()
            SelLang = 0
            AggiornaElencoLingue()
            AggiornaDisplay()
            SalvaUndo(Enum_Undo.AggiungiLingua, False)
        End If
    End Sub

    ''' <summary>
    ''' Renames the selected language. The dialog is prefilled with the current name, and an empty
    ''' reply leaves the name unchanged.
    ''' </summary>
    Public Sub tsmRinominaLingua_Click(sender As Object, e As EventArgs) Handles tsmRinominaLingua.Click
        If Not ModificheAttive(False) Then Exit Sub
        '
        ImgBackRichiesta = 3
        frmRichiesta.Text = ResourcesLang(31)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(346)
        frmRichiesta.txtRisposta.Text = Lingue(SelLang)
        frmRichiesta.txtRisposta.MaxLength = 16
        frmRichiesta.ShowDialog()
        If Risposta <> String.Empty Then
            SalvaUndo(Enum_Undo.RinominaLingua, True)
            Lingue(SelLang) = Risposta
            AggiornaElencoLingue()
            SalvaUndo(Enum_Undo.RinominaLingua, False)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the combo box from Lingue and selects SelLang, which must lie within 0 to
    ''' Lingue.Count - 1. The label text is read from the combo after the selection, so it shows the
    ''' selected name.
    ''' </summary>
    Public Sub AggiornaElencoLingue()
        tscbLingua.Items.Clear()
        For i As Integer = 0 To Lingue.Count - 1
            tscbLingua.Items.Add(Lingue(i))
        Next
        tscbLingua.SelectedIndex = SelLang
        lblLingua.Text = ResourcesLang(17) & " : " & tscbLingua.Text
    End Sub

    ''' <summary>
    ''' Returns image 18 of ImageListBandiere for the selected language. A name shorter than three
    ''' characters takes the early return, which keeps the Substring(0, 3) call from running on it.
    ''' </summary>
    Public Function AggiornaBandieraLingua() As Image
        If Lingue(SelLang).Length < 3 Then Return ImageListBandiere.Images(18)
        Dim nome As String = Lingue(SelLang).Substring(0, 3).ToUpper
        Return ImageListBandiere.Images(18)
    End Function
#End Region


End Class
