' Gathers helpers that keep the main MDI window in step with the loaded terminal and the active
' view. They close floating tool windows, pick serial port names and the PLC address of the main
' port, show or enable the ladder and graphic-alignment tools, and rescale the terminal picture
' and display area for nZoom. They also build placeholder text for display variables, cap value
' objects on a graphic page, remap character codes and reset undo storage. Most read shared module
' state (Terminale, SelectView, nZoom, IdPag, OggettiSelezionati) and write MDIMain controls
' directly, so that state must be loaded first. Option Compare Text makes = and Select Case string
' tests here case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports System.Runtime.InteropServices


Partial Module Funzioni_Programma


#Region "Finestre"

    ''' <summary>
    ''' Each of the seven auxiliary windows is closed only if it is currently visible; hidden ones
    ''' are left untouched.
    ''' </summary>
    Sub ChiudiFormSempreInPrimoPiano()

        If frmElenco.Visible = True Then frmElenco.Close()
        If frmIstruzioni.Visible = True Then frmIstruzioni.Close()
        If frmRiferimenti.Visible = True Then frmRiferimenti.Close()
        If frmEditorSimbolico.Visible = True Then frmEditorSimbolico.Close()
        If frmFunctionBlock.Visible = True Then frmFunctionBlock.Close()
        If frmTabellaCirillico.Visible = True Then frmTabellaCirillico.Close()
        If frmTabellaColori.Visible = True Then frmTabellaColori.Close()

    End Sub

#End Region

#Region "Seriali"

    ''' <summary>
    ''' Returns "COM_0" when that port is configured, and also when none of COM_0 to COM_5 is;
    ''' otherwise it returns the lowest-numbered configured port. Example: Seriali holding COM_2 and
    ''' COM_4 gives "COM_2".
    ''' </summary>
    Function CercaPrimaComDisponibile() As String

        If Terminale.Seriali.Contains("COM_0") = False Then
            For n As Integer = 0 To 5
                If Terminale.Seriali.Contains("COM_" & n.ToString) = True Then Return "COM_" & n.ToString
            Next
        End If
        Return "COM_0"

    End Function

    ''' <summary>
    ''' SerialiSet is indexed by the port number, not by position in Seriali, so COM_3 reads
    ''' SerialiSet(3). When MainCom matches none of the configured ports 0 to 5, the address "1" is
    ''' returned.
    ''' </summary>
    Function CercaIndirizzoMainCom() As String

        For n As Integer = 0 To 5
            If Terminale.Seriali.Contains("COM_" & n.ToString) = True Then
                If Terminale.MainCom = "COM_" & n.ToString Then Return Terminale.SerialiSet(n).PlcAddr
            End If
        Next
        Return "1"

    End Function

#End Region

    ''' <summary>
    ''' With option 12 set and exactly five LEDs, key indexes are permuted (0→4, 1→2, 2→1, 3→3,
    ''' 4→0); otherwise the index is returned as is. In the permuted case an index outside 0..4
    ''' falls through the Select with no Return, so the Integer default 0 comes back.
    ''' </summary>
    Function RealLedTag(ByVal TmpIdKey As Integer) As Integer

        If Terminale.Opzioni(12) = True And NumLED = 5 Then
            Select Case TmpIdKey
                Case 0 : Return 4
                Case 1 : Return 2
                Case 2 : Return 1
                Case 3 : Return 3
                Case 4 : Return 0
            End Select
        Else
            Return TmpIdKey
        End If

    End Function

    ''' <summary>
    ''' FlgView drives most ladder tools, but a few items follow other rules. The network items and
    ''' the error check are hidden in view 3 whatever FlgView is. Separator 31 is always hidden.
    ''' CheckButtonPLC depends only on the terminal being a PLC outside programming mode.
    ''' </summary>
    Sub VisualizzazioneLadder(ByVal FlgView As Boolean)

        With MDIMain
            .tsmLadder.Enabled = FlgView
            .ToolStripSeparator27.Visible = FlgView
            .tslLadder.Visible = FlgView
            .tssToolLadder.Visible = FlgView
            .tsbInserisciLadder.Visible = FlgView
            .tsbAggiungiLadder.Visible = FlgView
            .tsbAggiungiXLadder.Visible = FlgView
            .tsbCancellaLadder.Visible = FlgView
            .tsmInsRowLadder.Visible = FlgView
            .tsmInsColLadder.Visible = FlgView
            .tsmAddRowLadder.Visible = FlgView
            .tsmAddColLadder.Visible = FlgView
            .tsmAddXRowLadder.Visible = FlgView
            .tsmAddXColLadder.Visible = FlgView
            .tsmDelRowLadder.Visible = FlgView
            .tsmDelColLadder.Visible = FlgView
            .ToolStripSeparator28.Visible = FlgView
            .tsbMascheraIstruzione.Visible = FlgView
            ' Unlike its neighbours, tsmNetwork ignores FlgView: it is visible in every view
            ' except 3.
            .tsmNetwork.Visible = If(SelectView = 3, False, True)
            .tsmGestioneNetwork.Visible = If(SelectView = 3, False, FlgView)
            .tsbGestioneNetwork.Visible = If(SelectView = 3, False, FlgView)
            .ToolStripSeparator50.Visible = If(SelectView = 3, False, FlgView)
            .tsbCheckErrori.Visible = If(SelectView = 3, False, FlgView)
            .ToolStripSeparator56.Visible = FlgView
            .tsbMostraCommenti.Visible = FlgView
            .tsbListaIstruzioni.Visible = FlgView
            .ToolStripSeparator31.Visible = False
            .ToolStripSeparator35.Visible = FlgView
            .CheckButtonPLC.Visible = If(Terminale.Plc = True And Terminale.Programmazione = False, True, False)
        End With

    End Sub

    ''' <summary>
    ''' Alignment and layer buttons appear only for graphic displays outside views 2 and 3. The
    ''' alignment buttons need two or more selected objects, and the front/back buttons need exactly
    ''' one.
    ''' </summary>
    Sub VisualizzazioneAllineamentiGrafici()

        Dim FlgViewGraph As Boolean = False
        ' When this test fails, the enabled states are not recomputed; the buttons are only hidden
        ' below.
        If Terminale.Display.ToUpper = "GRAPHIC" And Not SelectView = 2 And Not SelectView = 3 Then
            FlgViewGraph = True
            MDIMain.tsbAllineaGraficoSX.Enabled = If(OggettiSelezionati.Count > 1, True, False)
            MDIMain.tsbAllineaGraficoVERT.Enabled = If(OggettiSelezionati.Count > 1, True, False)
            MDIMain.tsbAllineaGraficoDX.Enabled = If(OggettiSelezionati.Count > 1, True, False)
            MDIMain.tsbAllineaGraficoSU.Enabled = If(OggettiSelezionati.Count > 1, True, False)
            MDIMain.tsbAllineaGraficoORIZ.Enabled = If(OggettiSelezionati.Count > 1, True, False)
            MDIMain.tsbAllineaGraficoGIU.Enabled = If(OggettiSelezionati.Count > 1, True, False)
            Dim AbilitaLivello As Boolean = False
            If OggettiSelezionati.Count = 1 Then
                ' In page view 0 the single selected index points into the current page's object
                ' list, and a background element may not change layer. In any other view that
                ' passes the test above, one selection is enough.
                If SelectView = 0 AndAlso PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)).Tipo = LogicPaint.ELEM.BACKGROUND Then
                    AbilitaLivello = False
                Else
                    AbilitaLivello = True
                End If
            End If
            MDIMain.tsbPrimoPiano.Enabled = AbilitaLivello
            MDIMain.tsbSecondoPiano.Enabled = AbilitaLivello
        End If
        MDIMain.tslGrafica.Visible = FlgViewGraph
        MDIMain.tsbAllineaGraficoSX.Visible = FlgViewGraph
        MDIMain.tsbAllineaGraficoVERT.Visible = FlgViewGraph
        MDIMain.tsbAllineaGraficoDX.Visible = FlgViewGraph
        MDIMain.ToolStripSeparator32.Visible = FlgViewGraph
        MDIMain.tsbAllineaGraficoGIU.Visible = FlgViewGraph
        MDIMain.tsbAllineaGraficoORIZ.Visible = FlgViewGraph
        MDIMain.tsbAllineaGraficoSU.Visible = FlgViewGraph
        MDIMain.ToolStripSeparator33.Visible = FlgViewGraph
        MDIMain.tsbPrimoPiano.Visible = FlgViewGraph
        MDIMain.tsbSecondoPiano.Visible = FlgViewGraph

    End Sub

    ''' <summary>
    ''' Reloads the active view's content. View 0 reloads the page and view 1 the alarm. View 2
    ''' refreshes the network grid only in programming mode, and any other view also refreshes the
    ''' FB variable list. The tree image and cursor position are updated in every case.
    ''' </summary>
    Sub AggiornaDisplay()

        With MDIMain
            If SelectView = 0 Then
                .CaricaPagina()
            ElseIf SelectView = 1 Then
                .CaricaAllarme()
            ElseIf SelectView = 2 Then
                If Terminale.Programmazione = True Then .AggiornaDataGridViewNetwork(True)
            Else
                If Terminale.Programmazione = True Then
                    .AggiornaDataGridViewNetwork(True)
                    .AggiornaElencoVarFB()
                End If
            End If
            .CambiaImmagineNodoTreeView(4)
            .AggiornaPosizioneCursore()
        End With

    End Sub

    ''' <summary>
    ''' Picks the background image in this order: a built-in 240x128 or 320x240 picture for
    ''' terminals without keys, then a file named after the terminal in Img_Tast, then the one in
    ''' Img_Term. The chosen image is scaled by nZoom.
    ''' </summary>
    Sub AggiornaZoom()

        Dim Pos As Integer = Terminale.DisplayPosition.IndexOf(";") 'trova in quale punto è il simbolo di separazione delle coordinate X,Y 
        Dim ImgPrecedente As Image = MDIMain.picPagine.StateCommon.Image
        If Terminale.XMax = 240 And Terminale.YMax = 128 AndAlso Terminale.DisplayColori = False AndAlso Terminale.Key.Count = 0 Then
            MDIMain.picPagine.StateCommon.Image = ZoomDaFile(WorkDirectory & "\Resources\Img_Tast\240x128_BW.jpg", nZoom)
        ElseIf Terminale.XMax = 320 And Terminale.YMax = 240 AndAlso Terminale.DisplayColori = False AndAlso Terminale.Key.Count = 0 Then
            MDIMain.picPagine.StateCommon.Image = ZoomDaFile(WorkDirectory & "\Resources\Img_Tast\320x240_BW.jpg", nZoom)
        ElseIf Terminale.XMax = 320 And Terminale.YMax = 240 AndAlso Terminale.DisplayColori = True AndAlso Terminale.Key.Count = 0 Then
            MDIMain.picPagine.StateCommon.Image = ZoomDaFile(WorkDirectory & "\Resources\Img_Tast\320x240_Color.jpg", nZoom)
        ElseIf IO.File.Exists(WorkDirectory & "\Resources\Img_Tast\" & Terminale.Nome & ".jpg") = True Then
            MDIMain.picPagine.StateCommon.Image = ZoomDaFile(WorkDirectory & "\Resources\Img_Tast\" & Terminale.Nome & ".jpg", nZoom)
        Else
            MDIMain.picPagine.StateCommon.Image = ZoomDaFile(WorkDirectory & "\Resources\Img_Term\" & Terminale.Nome & ".jpg", nZoom)
        End If
        ' The old image is disposed only after the new one is assigned, and only when it is a
        ' different object, so the image on screen is never the one released.
        If ImgPrecedente IsNot Nothing AndAlso ImgPrecedente IsNot MDIMain.picPagine.StateCommon.Image Then ImgPrecedente.Dispose()
        ' The picture box is kept 2 pixels smaller than the image each way; a 320x240 image at
        ' zoom 2 becomes 640x480, giving a 638x478 box.
        MDIMain.picPagine.Size = New Size(MDIMain.picPagine.StateCommon.Image.Size.Width - 2, MDIMain.picPagine.StateCommon.Image.Size.Height - 2)
        MDIMain.AggiornaScrollBar()
        ' Text displays use 16x27-pixel character cells; 20 columns by 4 rows at zoom 2 give 640
        ' by 216. Graphic displays scale the pixel resolution directly.
        If Terminale.Display.ToUpper = "TEXT" Then
            MDIMain.lblCursorePagine.Height = 27 * nZoom
            MDIMain.lblCursorePagine.Width = 16 * nZoom
            MDIMain.DisplayPagine.Height = 27 * Terminale.NumRows * nZoom
            MDIMain.DisplayPagine.Width = 16 * Terminale.NumCols * nZoom
        Else
            MDIMain.picPagineGraph.Width = Terminale.XMax * nZoom
            MDIMain.picPagineGraph.Height = Terminale.YMax * nZoom
        End If
        ' Position is set last so the offsets use the same nZoom as the sizes above.
        Funzioni_Programma.AggiornaPosizioneDisplay()

    End Sub

    ''' <summary>
    ''' Returns a new bitmap the caller owns; Convert.ToInt32 rounds each side to even on .5.
    ''' Example: 240x128 at 1.5 gives 360x192.
    ''' </summary>
    Function Zoom(ByVal imgInput As Image, ByVal fattoreZoom As Double) As Image

        Dim fVal As Double = 0
        ' Subtracting and adding 1 leaves fVal equal to fattoreZoom.
        fVal = fattoreZoom - 1 + 1
        Dim bm As Bitmap = New Bitmap(imgInput, Convert.ToInt32(imgInput.Width * fVal), Convert.ToInt32(imgInput.Height * fVal))
        Return bm

    End Function

    ''' <summary>
    ''' Image.FromFile keeps its file locked while the image lives. Scaling into a new bitmap and
    ''' disposing the loaded one inside Using releases the file, and only the scaled copy is
    ''' returned.
    ''' </summary>
    Private Function ZoomDaFile(ByVal percorso As String, ByVal fattoreZoom As Double) As Image

        Using imgFile As Image = System.Drawing.Image.FromFile(percorso)
            Return Zoom(imgFile, fattoreZoom)
        End Using

    End Function

    ''' <summary>
    ''' DisplayPosition holds unzoomed "X;Y" offsets, each multiplied by nZoom; "40;30" at zoom 2
    ''' gives Left 80 and Top 60. The string must contain ";" or Substring throws.
    ''' </summary>
    Sub AggiornaPosizioneDisplay()

        Dim Pos As Integer = Terminale.DisplayPosition.IndexOf(";") 'trova in quale punto è il simbolo di separazione delle coordinate X,Y 
        If Terminale.Display.ToUpper = "TEXT" Then
            MDIMain.DisplayPagine.Left = CInt(Terminale.DisplayPosition.Substring(0, Pos)) * nZoom
            MDIMain.DisplayPagine.Top = CInt(Terminale.DisplayPosition.Substring(Pos + 1)) * nZoom
        Else
            MDIMain.picPagineGraph.Left = Convert.ToInt32(Terminale.DisplayPosition.Substring(0, Pos)) * nZoom
            MDIMain.picPagineGraph.Top = Convert.ToInt32(Terminale.DisplayPosition.Substring(Pos + 1)) * nZoom
        End If

    End Sub

    ''' <summary>
    ''' Counts characters as one for the sign when the type contains "INT", plus the integer digits,
    ''' plus a point and the decimals when there are any. Example: INT with 4 integer and 2 decimal
    ''' digits gives 1+4+1+2 = 8, the length of TestoVariabile's "+VVVV.VV".
    ''' </summary>
    Function CalcolaLunghezzaVariabile(ByVal SVar As Integer) As Integer

        Dim Lunghezza As Integer = 0
        ' String.Contains is ordinal, so unlike the = tests this match is case-sensitive despite
        ' Option Compare Text.
        If ElencoVariabili(SVar).TipoVar.Contains("INT") = True Then Lunghezza += 1 'assegno una cifra in più se la variabile è INT.
        Lunghezza += Convert.ToInt32(ElencoVariabili(SVar).CifreIntere)
        If Convert.ToInt32(ElencoVariabili(SVar).CifreDecimali) > 0 Then
            Lunghezza += 1
            Lunghezza += Convert.ToInt32(ElencoVariabili(SVar).CifreDecimali)
        End If
        Return Lunghezza

    End Function

    ''' <summary>
    ''' Builds a mask with one V per digit position: fixed masks for date, time, day of week and
    ''' timer, and a sign, digits and an optional decimal part for numeric types.
    ''' </summary>
    Function TestoVariabile(ByVal IdTextVar As Integer) As String

        Dim StrTxt As String = String.Empty
        Select Case ElencoVariabili(IdTextVar).TipoVar 'La condizione verifica quale tipo di variabile è selezionata.
            Case "DATE" : StrTxt = "VV-VV-VVVV"
            Case "TIME" : StrTxt = "VV:VV:VV"
            Case "DOW" : StrTxt = "VVV"
            Case "TIMER" : StrTxt = "VV:VV"
            Case Else
                If ElencoVariabili(IdTextVar).TipoVar.Contains("INT") = True Then StrTxt &= "+"
                ' StrDup with a count of 0 gives an empty string, so zero integer digits leave
                ' just the sign.
                StrTxt &= StrDup(Convert.ToInt32(ElencoVariabili(IdTextVar).CifreIntere), "V")
                If Convert.ToInt32(ElencoVariabili(IdTextVar).CifreDecimali) > 0 Then
                    StrTxt &= "."
                    StrTxt &= StrDup(Convert.ToInt32(ElencoVariabili(IdTextVar).CifreDecimali), "V")
                End If
        End Select
        Return StrTxt

    End Function

    ''' <summary>
    ''' Counts objects of eight value-showing kinds on the current page. The check runs inside the
    ''' loop, so the 32nd such object triggers the warning and False, meaning a page passes with at
    ''' most 31.
    ''' </summary>
    Function ControllaNumeroVariabiliPagina() As Boolean

        Dim Conta As Integer = 0
        For n As Integer = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
            If PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.VARINT OrElse PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.VARINTBI OrElse _
            PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.VARFLOAT OrElse PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.VARFLOATBI OrElse _
            PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.BAR_GRAPH OrElse PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.VARTIME OrElse _
            PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.VARDATE OrElse PaginaGraph(IdPag).Oggetto(n).Tipo = ELEM.DOW Then Conta += 1
            If Conta >= 32 Then
                MessageBox.Show(ResourcesLang(1400) & (32).ToString, ResourcesLang(1399), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' Maps each code from 33 to 126 onto a fixed replacement code; any other value is returned
    ''' unchanged.
    ''' </summary>
    Function Converti_Cirillico(ByVal Key As Integer) As Integer

        Select Case Key
            Case 33 : Return 211
            Case 34 : Return 203
            Case 35 : Return 236
            Case 36 : Return 206
            Case 37 : Return 214
            Case 38 : Return 207
            Case 39 : Return 209
            Case 40 : Return 217
            Case 41 : Return 218
            Case 42 : Return 223
            Case 43 : Return 221
            Case 44 : Return 202
            Case 45 : Return 252
            Case 46 : Return 208
            Case 47 : Return 222
            Case 48 : Return 239
            Case 49 : Return 240
            Case 50 : Return 241
            Case 51 : Return 242
            Case 52 : Return 243
            Case 53 : Return 244
            Case 54 : Return 245
            Case 55 : Return 246
            Case 56 : Return 247
            Case 57 : Return 248
            Case 58 : Return 210
            Case 59 : Return 212
            Case 60 : Return 200
            Case 61 : Return 216
            Case 62 : Return 201
            Case 63 : Return 205
            Case 64 : Return 204
            Case 65 : Return 160
            Case 66 : Return 161
            Case 67 : Return 162
            Case 68 : Return 163
            Case 69 : Return 164
            Case 70 : Return 165
            Case 71 : Return 166
            Case 72 : Return 167
            Case 73 : Return 168
            Case 74 : Return 169
            Case 75 : Return 170
            Case 76 : Return 171
            Case 77 : Return 172
            Case 78 : Return 173
            Case 79 : Return 174
            Case 80 : Return 175
            Case 81 : Return 176
            Case 82 : Return 177
            Case 83 : Return 178
            Case 84 : Return 224
            Case 85 : Return 189
            Case 86 : Return 190
            Case 87 : Return 191
            Case 88 : Return 213
            Case 89 : Return 225
            Case 90 : Return 226
            Case 91 : Return 249
            Case 92 : Return 250
            Case 93 : Return 251
            Case 94 : Return 231
            Case 95 : Return 253
            Case 96 : Return 254
            Case 97 : Return 179
            Case 98 : Return 180
            Case 99 : Return 181
            Case 100 : Return 182
            Case 101 : Return 183
            Case 102 : Return 184
            Case 103 : Return 185
            Case 104 : Return 187
            Case 105 : Return 188
            Case 106 : Return 192
            Case 107 : Return 232
            Case 108 : Return 237
            Case 109 : Return 193
            Case 110 : Return 194
            Case 111 : Return 195
            Case 112 : Return 197
            Case 113 : Return 198
            Case 114 : Return 199
            Case 115 : Return 196
            Case 116 : Return 227
            Case 117 : Return 186
            Case 118 : Return 228
            Case 119 : Return 234
            Case 120 : Return 235
            Case 121 : Return 229
            Case 122 : Return 230
            Case 123 : Return 219
            Case 124 : Return 215
            Case 125 : Return 220
            Case 126 : Return 233
            Case Else : Return Key
        End Select

    End Function

    ''' <summary>
    ''' For CANopen colour terminals each item 0 to 18 maps to a fixed code, and any item above 18
    ''' or below 0 gets the same code as 17 and 18. On other terminals only two codes exist, split
    ''' at item 7.
    ''' </summary>
    Function TrovaIdCarattere(ByVal SelItem As Integer) As Integer

        If (Terminale.CanOpen = True And Terminale.DisplayColori = True) Then
            Select Case SelItem
                Case 0 : Return &HFF
                Case 1, 2, 3, 4, 5, 6, 7 : Return &H0
                Case 8 : Return &H79
                Case 9 : Return &H7B
                Case 10 : Return &H7C
                Case 11, 12 : Return &H83
                Case 13, 14, 15 : Return &H84
                Case 16 : Return &H89
                Case 17, 18 : Return &H8D
                Case Else : Return &H8D
            End Select
        Else
            If SelItem <= 7 Then  'Ho cliccato su un colore di sfondo da 0 a 7
                Return &H0 'Seleziono quel colore di sfondo.
            Else 'Ho cliccato su un carattere.
                Return &H98 'Seleziono quel carattere
            End If
        End If

    End Function

    ''' <summary>
    ''' A display of type NONE forces character set 0. Set 0 resets the stored keyboard choice to 0,
    ''' saves it and syncs the combo box before the menus are updated.
    ''' </summary>
    Sub AggiornaStatusTastiera()

        If Terminale.Display.ToUpper = "NONE" Then Terminale.SetCaratteri = 0
        If Terminale.SetCaratteri = 0 Then
            My.Settings.Tastiera = 0
            My.Settings.Save()
            MDIMain.tscTastiera.SelectedIndex = My.Settings.Tastiera
        End If
        ' Program version 1 hides the Cyrillic and colour menu items entirely, whatever the
        ' terminal settings are.
        If VERSIONE_PROGRAMMA = 1 Then
            MDIMain.tsmTabellaCirillico.Enabled = False
            MDIMain.tsmTabellaCirillico.Visible = False
            MDIMain.toolStripSeparator5.Visible = False
        Else
            MDIMain.tsmTabellaCirillico.Enabled = If(Terminale.SetCaratteri = 0, False, True)
            MDIMain.tsmTabellaCirillico.Visible = True
            MDIMain.toolStripSeparator5.Visible = True
        End If
        MDIMain.tsmTastiera.Visible = If(Terminale.SetCaratteri = 0, False, True)
        If VERSIONE_PROGRAMMA = 1 Then
            MDIMain.tsmTabellaColori.Visible = False
            MDIMain.tsmTabellaColori.Enabled = False
            MDIMain.tsmConvertiColore.Visible = False
            MDIMain.tsmConvertiColore.Enabled = False
        Else
            ' The colour table needs a colour display not at 65536 colours, and the conversion
            ' needs exactly 65536, so at most one of the two is enabled.
            MDIMain.tsmTabellaColori.Enabled = If(Terminale.DisplayColori = True AndAlso Not NumColors = 65536, True, False)
            MDIMain.tsmConvertiColore.Enabled = If(Terminale.DisplayColori = True AndAlso NumColors = 65536, True, False)
        End If
        AggiornaStatusStripMain()

    End Sub

    ''' <summary>
    ''' Resets undo state: the FileUndo folder is ensured, counters go to zero, and existing lists
    ''' are reused, cleared and refilled. MDIMain then refreshes its undo/redo buttons from the
    ''' reset state.
    ''' </summary>
    Sub InizializzaUndo()

        IO.Directory.CreateDirectory(WorkDirectory & "\Resources\FileUndo")
        ActualID = 0
        IdUndo = 0
        NumOpUndo = 0
        MaxIdOp = 0
        If OperationUNDO Is Nothing Then OperationUNDO = New List(Of List(Of String))
        OperationUNDO.Clear()
        If ComponentiUndo Is Nothing Then ComponentiUndo = New List(Of List(Of StrutturaComponente))
        ComponentiUndo.Clear()
        ' Both lists get the same 60 empty slots, so indexes 0 to 59 are valid and the two stay
        ' parallel.
        For n As Integer = 0 To 59
            OperationUNDO.Add(New List(Of String))
            ComponentiUndo.Add(New List(Of StrutturaComponente))
        Next
        MDIMain.AggiornaUndoRedo()

    End Sub

End Module
