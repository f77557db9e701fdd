Option Compare Text
' Ladder editor: cell shapes (BitMap <-> contacts), drawing of the cells, insertion and deletion of components.

Module Funzioni_Ladder

    ' Kinds of ladder component searched by Trova/Sostituisci: the value is Strumento - 1.
    Public Enum CompLadder
        ''' <summary>
        ''' With Strumento - 1, the last four members stand for tools 6, 7, 8 and 13, the tools that
        ''' StrLadder_4_Caselle treats as 2x2 blocks; the values 4 and 8 to 11 have no member.
        ''' </summary>
        LADDER_RELE = 0
        LADDER_CONFRONTA = 1
        LADDER_ASSIGN = 2
        LADDER_RTC = 3
        LADDER_OPERATORI = 5
        LADDER_TIMER = 6
        LADDER_COUNTER = 7
        LADDER_BLOCCO = 12
    End Enum

    ' BitMap of the 4 cells of a function, timer, counter or function block (CasellaFunzione 1..4, 2 with/without output)
    Public Const BMP_CASELLA_1 As Integer = 43
    Public Const BMP_CASELLA_2 As Integer = 45
    ''' <summary>
    ''' Cell 2 of a block whose box sends no wire out to the right: Set_Flags gives it no
    ''' connection, while BMP_CASELLA_2 gets Contact_Right.
    ''' </summary>
    Public Const BMP_CASELLA_2_NO_USCITA As Integer = 47
    ''' <summary>
    ''' Cells 3 and 4 are the lower half of the box, and Set_Flags gives them no connection at all.
    ''' </summary>
    Public Const BMP_CASELLA_3 As Integer = 42
    Public Const BMP_CASELLA_4 As Integer = 46

    ''' <summary>True for the components that fill 2x2 cells: function, timer, counter, function block.</summary>
    Public Function StrLadder_4_Caselle(ByVal Strumento As Integer) As Boolean
        ' Every other tool, the wires (5, 9) and contacts and coils (1 to 4) among them, takes a
        ' single cell. An SBR block is stored as tool 6, so it counts too.
        Return Strumento = 6 OrElse Strumento = 7 OrElse Strumento = 8 OrElse Strumento = 13
    End Function

    ''' <summary>BitMap of a wire cell (horizontal/vertical bars and crossings) from its four connections; the compiler
    ''' also uses it as the crossing code of the branch patterns (Resources\Rami_Lad).</summary>
    Public Function SceltaCompV_BAR_OTHERS(ByVal L As Boolean, ByVal R As Boolean, ByVal T As Boolean, ByVal B As Boolean) As Integer
        ' Bits are L = 1, R = 2, T = 4, B = 8, so each of the 15 non-empty masks has its own code.
        ' For example L and B give 9, which returns 37. No connection (0) returns 1. The table
        ' skips 42, 43, 45, 46 and 47, which are the block cells, and this keeps the reverse
        ' lookup in Set_Flags unambiguous.
        Select Case (If(L, 1, 0) Or If(R, 2, 0) Or If(T, 4, 0) Or If(B, 8, 0))
            Case 3 : Return 30      'L R
            Case 6 : Return 31      'R T
            Case 10 : Return 32     'R B
            Case 14 : Return 33     'R T B
            Case 11 : Return 34     'L R B
            Case 7 : Return 35      'L R T
            Case 15 : Return 36     'L R T B
            Case 9 : Return 37      'L B
            Case 1 : Return 38      'L
            Case 2 : Return 39      'R
            Case 5 : Return 40      'L T
            Case 13 : Return 41     'L T B
            Case 12 : Return 44     'T B
            Case 4 : Return 48      'T
            Case 8 : Return 49      'B
            Case Else : Return 1
        End Select
    End Function

    ''' <summary>Sets the four connections of a cell from its BitMap (the files keep only the BitMap).</summary>
    Public Sub Set_Flags(ByVal BitMap As Integer, ByVal Comp As StrutturaComponente)
        ' Same bit layout as SceltaCompV_BAR_OTHERS; any BitMap this Select does not recognise
        ' leaves 0, so the cell ends with no connections.
        Dim Mask As Integer = 0
        Select Case BitMap
            Case 2 To 29
                ' 4 families of 7 shapes (contact NO, contact NC, coil, negated coil):
                ' 0 = L, 1 = L+T, 2 = L+B, 3 = L+T+B, 4 = T, 5 = B, 6 = T+B; contacts always have R
                Dim Variante As Integer = (BitMap - 2) Mod 7
                ' Worked example: BitMap 18 gives 16 Mod 7 = 2 (L+B) and family 16 \ 7 = 2, a
                ' coil. The mask is therefore 1, B is added below, and the result is 9 with no R,
                ' because only families 0 and 1, the contacts, get R.
                Mask = If(Variante <= 3, 1, 0) Or If((BitMap - 2) \ 7 < 2, 2, 0)
                If Variante = 1 OrElse Variante = 3 OrElse Variante = 4 OrElse Variante = 6 Then Mask = Mask Or 4
                If Variante = 2 OrElse Variante = 3 OrElse Variante = 5 OrElse Variante = 6 Then Mask = Mask Or 8
            Case BMP_CASELLA_1 : Mask = 1
            Case BMP_CASELLA_2 : Mask = 2
            ' 1 is the code SceltaCompV_BAR_OTHERS returns for a cell with no connections.
            Case BMP_CASELLA_3, BMP_CASELLA_4, BMP_CASELLA_2_NO_USCITA, 1 : Mask = 0
            Case Else
                ' Reverse lookup: tries every mask until the wire code matches.
                For m As Integer = 1 To 15
                    If SceltaCompV_BAR_OTHERS((m And 1) > 0, (m And 2) > 0, (m And 4) > 0, (m And 8) > 0) = BitMap Then Mask = m : Exit For
                Next
        End Select
        Comp.Contact_Left = (Mask And 1) > 0
        Comp.Contact_Right = (Mask And 2) > 0
        Comp.Contact_Top = (Mask And 4) > 0
        Comp.Contact_Bottom = (Mask And 8) > 0
    End Sub

    ''' <summary>BitMap that a component takes from its tool, its place in a 4-cell block and its vertical links.</summary>
    Public Function BitMapComponente(ByVal Comp As StrutturaComponente) As Integer
        With Comp
            Select Case .Strumento
                Case 1 To 4
                    Dim Variante As Integer
                    ' Inverse of the Case 2 To 29 decoding in Set_Flags. Contact_Right is not read
                    ' here, because the family alone decides it.
                    If .Contact_Left Then
                        Variante = If(.Contact_Top, 1, 0) + If(.Contact_Bottom, 2, 0)
                    ' A cell with no left, top or bottom link keeps Variante 0, which means L, so
                    ' Set_Flags will then give it Contact_Left.
                    ElseIf .Contact_Top Or .Contact_Bottom Then
                        Variante = If(.Contact_Top And .Contact_Bottom, 6, If(.Contact_Top, 4, 5))
                    End If
                    ' Example: tool 2 with Left and Top gives Variante 1 and 2 + 7 + 1 = 10.
                    ' Set_Flags(10) decodes this back to L, T and, as a contact, R.
                    Return 2 + (.Strumento - 1) * 7 + Variante
                Case 6, 7, 8, 13
                    Select Case .CasellaFunzione
                        Case 1 : Return BMP_CASELLA_1
                        Case 2
                            ' Only a function (tool 6) whose table entry has FlgUscita gets an
                            ' output wire; timers, counters and function blocks always get
                            ' BMP_CASELLA_2_NO_USCITA.
                            Dim ConUscita As Boolean = .Strumento = 6 AndAlso IdFunzioni IsNot Nothing AndAlso IdFunzioni.ContainsKey(.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(.Indirizzo)).FlgUscita
                            Return If(ConUscita, BMP_CASELLA_2, BMP_CASELLA_2_NO_USCITA)
                        Case 3 : Return BMP_CASELLA_3
                        ' Cell 4 and any out-of-range CasellaFunzione, 0 included, take the
                        ' bottom-right shape.
                        Case Else : Return BMP_CASELLA_4
                    End Select
                Case Else
                    ' Wire cells and any unlisted tool take their shape from the four connection
                    ' flags.
                    Return SceltaCompV_BAR_OTHERS(.Contact_Left, .Contact_Right, .Contact_Top, .Contact_Bottom)
            End Select
        End With
    End Function

    ''' <summary>Cell of the network (SV = 2) or function block (other SV) Id.</summary>
    Public Function CellaLadder(ByVal SV As Integer, ByVal Id As Integer, ByVal r As Integer, ByVal c As Integer) As StrutturaComponente
        ' No bounds check here; the callers in this module check rows and columns first, except
        ' CompletaBlocco, which expects the 2x2 area to exist.
        Return If(SV = 2, Network(Id).Componenti(r)(c), FunctionBlock(Id).Componenti(r)(c))
    End Function

    Private Function IdVista(ByVal SV As Integer) As Integer
        ' Any SV other than 2 selects the function block in view (IdFB).
        Return If(SV = 2, IdNet, IdFB)
    End Function

    Private Function DimY(ByVal SV As Integer, ByVal Id As Integer) As Integer
        Return If(SV = 2, Network(Id).Dimensione_Y, FunctionBlock(Id).Dimensione_Y)
    End Function

    Private Function DimX(ByVal SV As Integer, ByVal Id As Integer) As Integer
        Return If(SV = 2, Network(Id).Dimensione_X, FunctionBlock(Id).Dimensione_X)
    End Function

    ''' <summary>Top-left cell (row, column) of the 4-cell block that holds the cell r, c.</summary>
    Private Sub OrigineBlocco(ByVal Comp As StrutturaComponente, ByRef r As Integer, ByRef c As Integer)
        ' Block layout: 1 top-left, 2 top-right, 3 bottom-left, 4 bottom-right. A cell 4 at row 5,
        ' column 7 gives the origin 4, 6; any other CasellaFunzione leaves r and c unchanged.
        If Comp.CasellaFunzione = 2 OrElse Comp.CasellaFunzione = 4 Then c -= 1
        If Comp.CasellaFunzione = 3 OrElse Comp.CasellaFunzione = 4 Then r -= 1
    End Sub

    ''' <summary>Draws the cells c1,r1 .. c2,r2 of Network(Id) (view 2) or FunctionBlock(Id) into their CompImage.</summary>
    Public Sub DisegnaNetwork(ByVal Id As Integer, ByVal c1 As Integer, ByVal r1 As Integer, ByVal c2 As Integer, ByVal r2 As Integer,
                              ByVal ColoreSfondo As Color, ByVal ColorePrimo As Color, ByVal FlgGriglia As Boolean)
        ' Every view other than 2 is drawn from FunctionBlock, because CellaLadder, DimY and DimX
        ' only test for 2.
        Dim SV As Integer = If(SelectView = 2, 2, 3)
        ' Rows and columns are clamped to the grid, so callers may pass a wider rectangle. A
        ' reversed range draws nothing.
        For r As Integer = Math.Max(r1, 0) To Math.Min(r2, DimY(SV, Id) - 1)
            For c As Integer = Math.Max(c1, 0) To Math.Min(c2, DimX(SV, Id) - 1)
                Dim Comp As StrutturaComponente = CellaLadder(SV, Id, r, c)
                ' Cells are 60 x 30 pixels scaled by nZoom; for example a zoom of 1.5 gives 90 x
                ' 45.
                Comp.CompImage = DisegnaCella(Comp, CInt(60 * nZoom), CInt(30 * nZoom), ColoreSfondo, ColorePrimo, FlgGriglia)
            Next
        Next
    End Sub

    ''' <summary>Image of one ladder cell, W x H pixels.</summary>
    Public Function DisegnaCella(ByVal C As StrutturaComponente, ByVal W As Integer, ByVal H As Integer, ByVal ColoreSfondo As Color,
                                 ByVal ColorePrimo As Color, ByVal FlgGriglia As Boolean) As Bitmap
        Dim Img As New Bitmap(W, H)
        Using g As Graphics = Graphics.FromImage(Img), Fnt As New Font("Arial", 6.0F * nZoom), Brs As New SolidBrush(ColorePrimo)
            g.Clear(ColoreSfondo)
            ' GrigliaLadder 1 draws a dotted border, and any other positive value draws a solid
            ' one.
            If FlgGriglia AndAlso My.Settings.GrigliaLadder > 0 Then
                Using PenG As New Pen(Color.LightGray)
                    If My.Settings.GrigliaLadder = 1 Then PenG.DashStyle = Drawing2D.DashStyle.Dot
                    g.DrawRectangle(PenG, 0, 0, W - 1, H - 1)
                End Using
            End If
            Dim Colore As Color = ColorePrimo
            ' A masked cell stays grey even when it is active online.
            If C.Mascherato Then
                Colore = Color.Gray
            ElseIf FlgStartDebug AndAlso C.Strumento > 0 AndAlso C.StatoOnline Then
                Colore = Color.LimeGreen
            End If
            Using P As New Pen(Colore, Math.Max(1, CInt(nZoom)))
                ' With H = 30 and W = 60: xm = 30, ym = 15, d = 7. d sets both the half-height of
                ' the symbol and the gap between its plates.
                Dim xm As Integer = W \ 2, ym As Integer = H \ 2, d As Integer = H \ 4
                ' vertical links run on the left border of the cell
                If C.Contact_Top Then g.DrawLine(P, 0, 0, 0, ym)
                If C.Contact_Bottom Then g.DrawLine(P, 0, ym, 0, H)
                ' A cell fed only through a vertical link still draws its left lead, because
                ' vertical links run on the left border and reach the cell there.
                Dim Entrata As Boolean = C.Contact_Left Or C.Contact_Top Or C.Contact_Bottom
                Select Case C.Strumento
                    Case 1, 2
                        If Entrata Then g.DrawLine(P, 0, ym, xm - d \ 2, ym)
                        ' Only contacts draw a right lead; coils end at their right arc.
                        If C.Contact_Right Then g.DrawLine(P, xm + d \ 2, ym, W, ym)
                        g.DrawLine(P, xm - d \ 2, ym - d, xm - d \ 2, ym + d)
                        g.DrawLine(P, xm + d \ 2, ym - d, xm + d \ 2, ym + d)
                        ' The diagonal stroke marks tools 2 and 4.
                        If C.Strumento = 2 Then g.DrawLine(P, xm - d \ 2, ym + d, xm + d \ 2, ym - d)
                        ' Fronte 1 prints P and Fronte 2 prints N beside the contact.
                        If C.Fronte = 1 Or C.Fronte = 2 Then g.DrawString(If(C.Fronte = 1, "P", "N"), Fnt, Brs, xm + d \ 2 + 1, ym - d)
                        g.DrawString(C.Indirizzo, Fnt, Brs, 1, 0)
                        g.DrawString(C.Data(0), Fnt, Brs, 1, ym + d - 2)
                    Case 3, 4
                        If Entrata Then g.DrawLine(P, 0, ym, xm - d, ym)
                        ' Two half-ellipses, 90 to 270 and 270 to 450 degrees, form the coil
                        ' around the middle of the cell.
                        g.DrawArc(P, xm - d, ym - d, d, 2 * d, 90, 180)
                        g.DrawArc(P, xm, ym - d, d, 2 * d, 270, 180)
                        If C.Strumento = 4 Then g.DrawLine(P, xm - d \ 2, ym + d, xm + d \ 2, ym - d)
                        g.DrawString(C.Indirizzo, Fnt, Brs, 1, 0)
                        g.DrawString(C.Data(0), Fnt, Brs, 1, ym + d - 2)
                    Case 6, 7, 8, 13
                        DisegnaQuartoBlocco(g, P, Fnt, Brs, C, W, H)
                    Case Else
                        If C.Contact_Left Or C.Contact_Right Then
                            ' The wire starts at the left border when the cell is linked left or
                            ' vertically, otherwise at the middle, and it ends at the right border
                            ' only with Contact_Right. With Right alone it runs from xm to W.
                            g.DrawLine(P, If(C.Contact_Left Or C.Contact_Top Or C.Contact_Bottom, 0, xm), ym, If(C.Contact_Right, W, xm), ym)
                        End If
                End Select
            End Using
        End Using
        Return Img
    End Function

    ''' <summary>Draws the quarter CasellaFunzione of the box of a function, timer, counter or function block.</summary>
    Private Sub DisegnaQuartoBlocco(ByVal g As Graphics, ByVal P As Pen, ByVal Fnt As Font, ByVal Brs As Brush, ByVal C As StrutturaComponente, ByVal W As Integer, ByVal H As Integer)
        ' The box is inset a quarter of the cell on its outer sides, so the four quarters join
        ' into one rectangle. With 60 x 30: x1 = 15, x2 = 45, y1 = 7, y2 = 23.
        Dim x1 As Integer = W \ 4, x2 As Integer = W - W \ 4, y1 As Integer = H \ 4, y2 As Integer = H - H \ 4, ym As Integer = H \ 2
        Dim Testo As String = String.Empty
        Select Case C.CasellaFunzione
            Case 1
                g.DrawLine(P, x1, y1, W, y1) : g.DrawLine(P, x1, y1, x1, H)
                If C.Contact_Left Then g.DrawLine(P, 0, ym, x1, ym)
                Select Case C.Strumento
                    ' "#" in front of the name marks an unconditional function.
                    Case 6 : Testo = If(C.Incondizionato, "#", String.Empty) & C.Indirizzo
                    Case 7 : Testo = "TIM"
                    Case 8 : Testo = "CNT"
                    Case Else : Testo = C.Indirizzo
                End Select
                g.DrawString(Testo, Fnt, Brs, x1 + 1, y1 + 1)
            Case 2
                g.DrawLine(P, 0, y1, x2, y1) : g.DrawLine(P, x2, y1, x2, H)
                If C.Contact_Right Then g.DrawLine(P, x2, ym, W, ym)
                If C.Strumento = 13 Then
                    ' For tool 13, Fronte is the index of the called block; an index out of range
                    ' leaves the title empty.
                    If C.Fronte >= 0 AndAlso C.Fronte < FunctionBlock.Count Then Testo = FunctionBlock(C.Fronte).Titolo
                Else
                    Testo = If(C.Strumento = 6, C.Data(0), C.Indirizzo)
                End If
                g.DrawString(Testo, Fnt, Brs, 1, y1 + 1)
            Case 3
                g.DrawLine(P, x1, 0, x1, y2) : g.DrawLine(P, x1, y2, W, y2)
                ' A function block shows Data(0), its input list ("I:..."); the other tools show
                ' Data(1).
                g.DrawString(If(C.Strumento = 13, C.Data(0), C.Data(1)), Fnt, Brs, x1 + 1, 1)
            Case Else
                g.DrawLine(P, x2, 0, x2, y2) : g.DrawLine(P, 0, y2, x2, y2)
                Select Case C.Strumento
                    ' Trim removes the separating space when one of the two operands is empty.
                    Case 6 : Testo = (C.Data(2) & " " & C.Data(3)).Trim
                    Case 13 : Testo = C.Data(1)
                    Case Else : Testo = C.Data(2)
                End Select
                g.DrawString(Testo, Fnt, Brs, 1, 1)
        End Select
    End Sub

    ''' <summary>Redraws one cell of the current view and shows it in the ladder grid.</summary>
    Private Sub AggiornaCella(ByVal r As Integer, ByVal c As Integer)
        Dim Id As Integer = IdVista(SelectView)
        If r < 0 OrElse c < 0 OrElse r >= DimY(SelectView, Id) OrElse c >= DimX(SelectView, Id) Then Exit Sub
        ' Clearing the cached image makes GestioneDisegnaNetwork draw the cell again. The grid is
        ' updated only for cells it actually shows.
        CellaLadder(SelectView, Id, r, c).CompImage = Nothing
        MDIMain.GestioneDisegnaNetwork(SelectView, Id, r, c)
        If r < MDIMain.dgvNetwork.RowCount AndAlso c < MDIMain.dgvNetwork.ColumnCount Then MDIMain.VisualizzazioneComponente(r, c)
    End Sub

    ''' <summary>Gives a cell the BitMap that matches its tool and connections and redraws it.
    ''' During the boundary pass after a paste (FlgSecondComp) vertical links that reach no cell are dropped.</summary>
    Public Sub SceltaComponente(ByVal Comp As StrutturaComponente, ByVal r As Integer, ByVal c As Integer)
        Dim Id As Integer = IdVista(SelectView)
        ' Boundary pass: a vertical link survives only if the neighbour has the matching link. For
        ' example Contact_Top is dropped when the cell above lacks Contact_Bottom, and it is
        ' always dropped on row 0.
        If FlgSecondComp Then
            If Comp.Contact_Top AndAlso (r = 0 OrElse Not CellaLadder(SelectView, Id, r - 1, c).Contact_Bottom) Then Comp.Contact_Top = False
            If Comp.Contact_Bottom AndAlso (r >= DimY(SelectView, Id) - 1 OrElse Not CellaLadder(SelectView, Id, r + 1, c).Contact_Top) Then Comp.Contact_Bottom = False
        End If
        ' Wire cells: empty (<= 0), horizontal (5) or vertical bar (9).
        If Comp.Strumento <= 0 OrElse Comp.Strumento = 5 OrElse Comp.Strumento = 9 Then
            ' a wire cell takes the horizontal links its neighbours offer
            Comp.Contact_Left = Comp.Strumento = 5 OrElse (c > 0 AndAlso CellaLadder(SelectView, Id, r, c - 1).Contact_Right AndAlso (Comp.Contact_Top Or Comp.Contact_Bottom))
            Comp.Contact_Right = Comp.Strumento = 5
            ' An empty cell with a vertical link becomes a bar (9), and a bar that lost both
            ' vertical links becomes empty (-1).
            Comp.Strumento = If(Comp.Strumento = 5, 5, If(Comp.Contact_Top Or Comp.Contact_Bottom, 9, -1))
        End If
        Comp.BitMap = BitMapComponente(Comp)
        ' Set_Flags runs after the BitMap is chosen so the flags match what the BitMap encodes;
        ' for example a coil loses any Contact_Right.
        Set_Flags(Comp.BitMap, Comp)
        If StrLadder_4_Caselle(Comp.Strumento) Then
            Dim r0 As Integer = r, c0 As Integer = c
            OrigineBlocco(Comp, r0, c0)
            For k As Integer = 0 To 3
                ' k \ 2 and k Mod 2 walk the block as (0,0), (0,1), (1,0), (1,1) from its origin.
                AggiornaCella(r0 + k \ 2, c0 + k Mod 2)
            Next
        Else
            AggiornaCella(r, c)
        End If
    End Sub

    ''' <summary>Empties the cell r, c of the network (SV = 2) or function block in view. With FlgCollegamenti the
    ''' neighbours lose their vertical links into the cell; with FlgAggiorna the cells are redrawn.</summary>
    Public Sub CancellaComponente(ByVal SV As Integer, ByVal FlgCollegamenti As Boolean, ByVal r As Integer, ByVal c As Integer, ByVal FlgAggiorna As Boolean)
        ' The cell is taken from the view SV, which may not be the one on screen.
        Dim Id As Integer = IdVista(SV)
        If r < 0 OrElse c < 0 OrElse r >= DimY(SV, Id) OrElse c >= DimX(SV, Id) Then Exit Sub
        Dim Comp As StrutturaComponente = CellaLadder(SV, Id, r, c)
        ' Emptying means copying a new, default component over the cell.
        CopiaComponenteVuoto(Comp)
        If FlgCollegamenti Then
            ' The cell above loses its bottom link and the cell below loses its top link, so no
            ' neighbour keeps a link into an empty cell.
            If r > 0 AndAlso CellaLadder(SV, Id, r - 1, c).Contact_Bottom Then ScollegaVerticale(SV, Id, r - 1, c, False, FlgAggiorna)
            If r < DimY(SV, Id) - 1 AndAlso CellaLadder(SV, Id, r + 1, c).Contact_Top Then ScollegaVerticale(SV, Id, r + 1, c, True, FlgAggiorna)
        End If
        ' Redrawing is limited to the view on screen, because AggiornaCella works on SelectView.
        If FlgAggiorna AndAlso SV = SelectView Then AggiornaCella(r, c)
    End Sub

    Private Sub CopiaComponenteVuoto(ByVal Comp As StrutturaComponente)
        MDIMain.CopiaComponenteLadder(New StrutturaComponente, Comp)
    End Sub

    Private Sub ScollegaVerticale(ByVal SV As Integer, ByVal Id As Integer, ByVal r As Integer, ByVal c As Integer, ByVal FlgTop As Boolean, ByVal FlgAggiorna As Boolean)
        Dim Comp As StrutturaComponente = CellaLadder(SV, Id, r, c)
        If FlgTop Then Comp.Contact_Top = False Else Comp.Contact_Bottom = False
        ' A bar with no vertical link left becomes an empty cell.
        If Comp.Strumento = 9 AndAlso Not (Comp.Contact_Top Or Comp.Contact_Bottom) Then CopiaComponenteVuoto(Comp)
        Comp.BitMap = BitMapComponente(Comp)
        Set_Flags(Comp.BitMap, Comp)
        Comp.CompImage = Nothing
        If FlgAggiorna AndAlso SV = SelectView Then AggiornaCella(r, c)
    End Sub

    ''' <summary>Empties the whole 4-cell block that holds the cell r, c of the current view.</summary>
    Public Sub Cancella_4_Caselle(ByVal r As Integer, ByVal c As Integer)
        Dim Id As Integer = IdVista(SelectView)
        Dim Comp As StrutturaComponente = CellaLadder(SelectView, Id, r, c)
        ' OrigineBlocco moves r and c to the origin before any cell is emptied, so emptying cell 1
        ' first does not change which cells follow.
        If Not StrLadder_4_Caselle(Comp.Strumento) Then Exit Sub
        OrigineBlocco(Comp, r, c)
        For k As Integer = 0 To 3
            Dim rr As Integer = r + k \ 2, cc As Integer = c + k Mod 2
            ' Only cells that still hold a block tool are emptied, so a partly overwritten block
            ' does not clear foreign cells.
            If rr >= 0 AndAlso cc >= 0 AndAlso rr < DimY(SelectView, Id) AndAlso cc < DimX(SelectView, Id) AndAlso StrLadder_4_Caselle(CellaLadder(SelectView, Id, rr, cc).Strumento) Then
                CancellaComponente(SelectView, True, rr, cc, True)
            End If
        Next
    End Sub

    ''' <summary>Frees the 2x2 cells at PosStartX, PosStartY before a function, timer, counter or block is written there.</summary>
    Public Sub LiberaSpazio_4_Caselle()
        Dim Id As Integer = IdVista(SelectView)
        ' Cells beyond the grid are skipped.
        For r As Integer = PosStartY To PosStartY + 1
            For c As Integer = PosStartX To PosStartX + 1
                If r < DimY(SelectView, Id) AndAlso c < DimX(SelectView, Id) Then
                    ' A block that only overlaps the area is cleared as a whole, even its cells
                    ' outside the 2x2 area.
                    If StrLadder_4_Caselle(CellaLadder(SelectView, Id, r, c).Strumento) Then
                        Cancella_4_Caselle(r, c)
                    Else
                        CancellaComponente(SelectView, True, r, c, True)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>Copies data (and with FlgOnline the online state) of one cell of a 4-cell block to its other cells.</summary>
    Public Sub Copia_4_Caselle(ByVal SV As Integer, ByVal FlgOnline As Boolean, ByVal Comp As StrutturaComponente, ByVal Id As Integer, ByVal r As Integer, ByVal c As Integer)
        ' Strumento, CasellaFunzione, BitMap and the connection flags are not copied, so each cell
        ' keeps its place in the block.
        OrigineBlocco(Comp, r, c)
        For k As Integer = 0 To 3
            Dim rr As Integer = r + k \ 2, cc As Integer = c + k Mod 2
            If rr < 0 OrElse cc < 0 OrElse rr >= DimY(SV, Id) OrElse cc >= DimX(SV, Id) Then Continue For
            Dim Dest As StrutturaComponente = CellaLadder(SV, Id, rr, cc)
            ' The source cell and any cell that no longer belongs to a block are skipped.
            If Dest Is Comp OrElse Not StrLadder_4_Caselle(Dest.Strumento) Then Continue For
            With Dest
                .Indirizzo = Comp.Indirizzo
                .Commento = Comp.Commento
                .Mascherato = Comp.Mascherato
                .Incondizionato = Comp.Incondizionato
                .Fronte = Comp.Fronte
                For i As Integer = 0 To 3
                    .Data(i) = Comp.Data(i)
                    .DecHex(i) = Comp.DecHex(i)
                    .ConSegno(i) = Comp.ConSegno(i)
                    .Puntatore(i) = Comp.Puntatore(i)
                    If FlgOnline Then .ValueDataOnline(i) = Comp.ValueDataOnline(i)
                Next
                If FlgOnline Then .StatoOnline = Comp.StatoOnline
                .CompImage = Nothing
            End With
        Next
    End Sub

    ''' <summary>Gives the other cells of a 4-cell block the online state of the cell just read.</summary>
    Public Sub ImpostaStato_4_Caselle(ByVal Comp As StrutturaComponente, ByVal r As Integer, ByVal c As Integer)
        Dim Id As Integer = IdVista(SelectView)
        OrigineBlocco(Comp, r, c)
        For k As Integer = 0 To 3
            Dim rr As Integer = r + k \ 2, cc As Integer = c + k Mod 2
            If rr < 0 OrElse cc < 0 OrElse rr >= DimY(SelectView, Id) OrElse cc >= DimX(SelectView, Id) Then Continue For
            Dim Dest As StrutturaComponente = CellaLadder(SelectView, Id, rr, cc)
            ' Only cells whose state really changes lose their image, which avoids needless
            ' redraws while online.
            If Dest IsNot Comp AndAlso StrLadder_4_Caselle(Dest.Strumento) AndAlso Dest.StatoOnline <> Comp.StatoOnline Then
                Dest.StatoOnline = Comp.StatoOnline
                Dest.CompImage = Nothing
            End If
        Next
    End Sub

    ''' <summary>Gives the 4 cells of the block at top-left r0, c0 their tool, place and BitMap.</summary>
    Private Sub CompletaBlocco(ByVal SV As Integer, ByVal Id As Integer, ByVal r0 As Integer, ByVal c0 As Integer, ByVal Strumento As Integer)
        ' Expects all four cells to exist; InserisciSubroutine grows the grid before calling this.
        For k As Integer = 0 To 3
            Dim Comp As StrutturaComponente = CellaLadder(SV, Id, r0 + k \ 2, c0 + k Mod 2)
            Comp.Strumento = Strumento
            ' k + 1 assigns places 1 to 4 in the layout OrigineBlocco expects.
            Comp.CasellaFunzione = k + 1
            Comp.BitMap = BitMapComponente(Comp)
            Set_Flags(Comp.BitMap, Comp)
            Comp.CompImage = Nothing
        Next
    End Sub

    ''' <summary>Places the component of tool Strumento at PosStartX, PosStartY of the current view (through its dialog
    ''' when it has one). With FlgAggiorna the change is saved for undo and the cursor follows it.</summary>
    Public Sub InserimentoComponente(ByVal Strumento As Integer, ByVal FlgAggiorna As Boolean)
        Dim Id As Integer = IdVista(SelectView)
        If PosStartY < 0 OrElse PosStartX < 0 OrElse PosStartY >= DimY(SelectView, Id) OrElse PosStartX >= DimX(SelectView, Id) Then Exit Sub
        Dim Comp As StrutturaComponente = CellaLadder(SelectView, Id, PosStartY, PosStartX)
        Dim Era4Caselle As Boolean = StrLadder_4_Caselle(Comp.Strumento)
        ' editing a block starts from its top-left cell
        If Era4Caselle AndAlso Comp.Strumento = Strumento Then
            Dim r0 As Integer = PosStartY, c0 As Integer = PosStartX
            OrigineBlocco(Comp, r0, c0)
            PosStartY = r0 : PosStartX = c0
            Comp = CellaLadder(SelectView, Id, PosStartY, PosStartX)
        End If
        Dim r As Integer = PosStartY, c As Integer = PosStartX

        Select Case Strumento
            Case 1, 2, 3, 4
                ' The dialog sets FlgOK; a cancel leaves the cell untouched.
                FlgOK = False
                frmInsertComp.ShowDialog()
                If Not FlgOK Then Exit Sub
                If Era4Caselle Then
                    ' Cancella_4_Caselle empties every block cell, this one included, so the
                    ' cell's contents are saved and restored around it. Its vertical links are
                    ' then cleared.
                    Dim Salva As New StrutturaComponente
                    MDIMain.CopiaComponenteLadder(Comp, Salva)
                    Cancella_4_Caselle(r, c)
                    MDIMain.CopiaComponenteLadder(Salva, Comp)
                    Comp.Contact_Top = False : Comp.Contact_Bottom = False
                End If
                Comp.Strumento = Strumento
                ' CasellaFunzione 0 marks a one-cell component, and Contact_Left makes
                ' BitMapComponente choose a shape with an input.
                Comp.CasellaFunzione = 0
                Comp.Contact_Left = True
                SceltaComponente(Comp, r, c)

            Case 5, 9, 10, 11
                ' Toggling applies only to contacts and coils (tools 1 to 4).
                If Strumento = 10 AndAlso Not (Comp.Strumento >= 1 AndAlso Comp.Strumento <= 4) Then Exit Sub
                ' A vertical bar needs a row below, so the grid first grows by one row at its end.
                If Strumento = 9 AndAlso r >= DimY(SelectView, Id) - 1 Then MDIMain.CreaRigaVuotaComponenti(SelectView, DimY(SelectView, Id), True)
                ' From here every path, the early exit for tool 9 included, ends with SalvaUndo(1,
                ' False), so the two calls always come in pairs.
                If FlgAggiorna Then SalvaUndo(1, True)
                Select Case Strumento
                    Case 5
                        If Era4Caselle Then Cancella_4_Caselle(r, c)
                        ' A horizontal wire keeps the vertical links the cell already had.
                        Dim Top As Boolean = Comp.Contact_Top, Bottom As Boolean = Comp.Contact_Bottom
                        CopiaComponenteVuoto(Comp)
                        Comp.Strumento = 5
                        Comp.Contact_Top = Top : Comp.Contact_Bottom = Bottom
                        SceltaComponente(Comp, r, c)
                    Case 9
                        ' a vertical bar links the cell to the one below on their left border
                        Dim Sotto As StrutturaComponente = CellaLadder(SelectView, Id, r + 1, c)
                        ' Vertical bars never touch a block cell, neither this one nor the one
                        ' below.
                        If Era4Caselle OrElse StrLadder_4_Caselle(Sotto.Strumento) Then
                            If FlgAggiorna Then SalvaUndo(1, False)
                            Exit Sub
                        End If
                        ' Inserting a bar where one exists removes the link, so the tool works as
                        ' a toggle.
                        Dim Collega As Boolean = Not Comp.Contact_Bottom
                        Comp.Contact_Bottom = Collega
                        Sotto.Contact_Top = Collega
                        ' Empty cells become bars; a contact or coil keeps its tool and just gains
                        ' the link.
                        If Comp.Strumento <= 0 Then Comp.Strumento = 9
                        If Sotto.Strumento <= 0 Then Sotto.Strumento = 9
                        SceltaComponente(Comp, r, c)
                        SceltaComponente(Sotto, r + 1, c)
                    Case 10
                        ' swaps open/closed contact and coil/negated coil
                        Comp.Strumento = If(Comp.Strumento Mod 2 = 1, Comp.Strumento + 1, Comp.Strumento - 1)
                        SceltaComponente(Comp, r, c)
                    Case 11
                        If Era4Caselle Then
                            Cancella_4_Caselle(r, c)
                        Else
                            CancellaComponente(SelectView, True, r, c, True)
                        End If
                End Select
                If FlgAggiorna Then SalvaUndo(1, False)

            Case 6, 7, 8, 13
                If Strumento = 13 Then
                    ' Function block calls are placed only in network view and only when at least
                    ' one block exists.
                    If SelectView <> 2 OrElse FunctionBlock Is Nothing OrElse FunctionBlock.Count = 0 Then Exit Sub
                    ' Editing an existing call preloads its parameter lists; a new call starts
                    ' with empty lists.
                    If Comp.Strumento = 13 Then
                        EstraiInpOutFB(Comp)
                    Else
                        ElencoInpFB = New List(Of String)
                        ElencoOutFB = New List(Of String)
                    End If
                End If
                FlgOK = False
                Select Case Strumento
                    Case 6 : frmFunzione.ShowDialog()
                    Case 13 : frmSceltaFB.ShowDialog()
                    Case Else
                        ' The same dialog serves timers (FlgTimCnt True) and counters (False).
                        FlgTimCnt = (Strumento = 7)
                        frmTimCnt.ShowDialog()
                End Select
                If Not FlgOK Then Exit Sub
                ' The dialog fills the origin cell; CompletaBlocco then gives all four cells the
                ' tool and their places.
                CompletaBlocco(SelectView, Id, r, c, Strumento)
                For k As Integer = 0 To 3
                    AggiornaCella(r + k \ 2, c + k Mod 2)
                Next
                SalvaUndo(1, False)

            Case 12
                If SelectView <> 2 Then Exit Sub
                ' Subroutines are placed only in network view.
                InserisciSubroutine(r, c)
        End Select

        If FlgAggiorna Then MDIMain.AggiornaPosizioneCursore()
    End Sub

    ''' <summary>Writes an SBR block at r, c and its ENDSBR three rows below, asking the subroutine name.</summary>
    Private Sub InserisciSubroutine(ByVal r As Integer, ByVal c As Integer)
        ImgBackRichiesta = 11
        frmRichiesta.lblRichiesta.Text = "SBR"
        frmRichiesta.Text = "SBR ... ENDSBR"
        frmRichiesta.txtRisposta.Text = String.Empty
        ' The subroutine name is limited to 11 characters; an empty answer cancels without
        ' touching the network or the undo state.
        frmRichiesta.txtRisposta.MaxLength = 11
        frmRichiesta.ShowDialog()
        If Risposta = String.Empty Then Exit Sub
        SalvaUndo(1, True)
        ' The SBR block uses rows r and r + 1 and the ENDSBR block uses r + 3 and r + 4, so r + 5
        ' rows are needed. For example r = 2 needs rows 0 to 6, which is 7 rows.
        While Network(IdNet).Dimensione_Y < r + 5
            MDIMain.CreaRigaVuotaComponenti(2, Network(IdNet).Dimensione_Y, False)
        End While
        While Network(IdNet).Dimensione_X < c + 2
            MDIMain.CreaColonnaVuotaComponenti(Network(IdNet).Dimensione_X, False)
        End While
        ' LiberaSpazio_4_Caselle reads PosStartX and PosStartY, so they are set to each block
        ' origin in turn and restored afterwards.
        For Each Riga As Integer In New Integer() {r, r + 3}
            PosStartY = Riga : PosStartX = c
            LiberaSpazio_4_Caselle()
        Next
        PosStartY = r : PosStartX = c
        ' The SBR block carries the upper-cased name; ENDSBR carries none.
        AggiungiFunzione(2, "SBR", Risposta.ToUpper, r, c)
        AggiungiFunzione(2, "ENDSBR", String.Empty, r + 3, c)
        ' Both blocks are stored as functions (tool 6), so they take the 4-cell shapes and the
        ' repair rules of functions.
        CompletaBlocco(2, IdNet, r, c, 6)
        CompletaBlocco(2, IdNet, r + 3, c, 6)
        MDIMain.AggiornaDataGridViewNetwork(True)
        SalvaUndo(1, False)
    End Sub

End Module
