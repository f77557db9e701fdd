' Edits function blocks and their ladder grids. It removes the cursor's columns from the current
' network or function block grid, inserts and deletes function blocks while keeping each Posizione
' and its generated "FB.." name in step with its list index, and adds or removes a block's
' variables. The methods share IdFB, IdNet, SelectView, CursoreLadder and the FunctionBlock and
' Network lists, and most edits sit between SalvaUndo(..., True) and SalvaUndo(..., False). When a
' block changes, CercaIstanzeBloccoFunzione walks every network cell whose Strumento is 13 and
' whose Fronte equals the block's position. Option Compare Text makes this file's string
' comparisons case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Funct"
    ''' <summary>
    ''' Deletes the columns from CursoreLadder.Col to Col+DimCol-1. It edits the function block grid
    ''' when SelectView is 3 and the network grid otherwise, and it refuses any grid already 6
    ''' columns wide or narrower.
    ''' </summary>
    Public Sub CancellaColonnaComponenti()

        Try
            If SelectView = 2 Then
                If Network(IdNet).Dimensione_X <= 6 Then
                    MessageBox.Show(ResourcesLang(722) & vbCrLf & ResourcesLang(953) & CByte(6), ResourcesLang(720), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If
            Else
                If FunctionBlock(IdFB).Dimensione_X <= 6 Then
                    MessageBox.Show(ResourcesLang(1013) & vbCrLf & ResourcesLang(953) & CByte(6), ResourcesLang(720), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If
            End If


            If MessageBox.Show(ResourcesLang(721) & vbCrLf & ResourcesLang(951) & CursoreLadder.Col & vbCrLf & ResourcesLang(952) & CursoreLadder.Col + CursoreLadder.DimCol - 1 & vbCrLf & vbCrLf & ResourcesLang(436), ResourcesLang(720), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                SalvaUndo(2, True)

                ' The index stays fixed because each RemoveAt shifts later columns left. With
                ' Col=2 and DimCol=3, index 2 is removed three times, which deletes original
                ' columns 2, 3 and 4.
                Dim PosColStart As Integer = CursoreLadder.Col

                If SelectView = 3 Then

                    For CntColStart As Integer = CursoreLadder.Col To CursoreLadder.Col + CursoreLadder.DimCol - 1

                        ' The width is checked on every pass, so the grid never drops below 6
                        ' columns. For example, a width of 8 with DimCol 4 removes only 2 columns,
                        ' then warns and stops.
                        If FunctionBlock(IdFB).Dimensione_X <= 6 Then
                            MessageBox.Show(ResourcesLang(1014) & vbCrLf & ResourcesLang(953) & CByte(6), ResourcesLang(720), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit For
                        End If

                        For CntRow As Integer = 0 To FunctionBlock(IdFB).Dimensione_Y - 1
                            ' Before a multi-cell component's cell in part 2 or 4 is removed,
                            ' CancellaComponente is run on the column to its left. The PosColStart
                            ' < Dimensione_X test keeps the index inside the row.
                            If PosColStart < FunctionBlock(IdFB).Dimensione_X AndAlso StrLadder_4_Caselle(FunctionBlock(IdFB).Componenti(CntRow)(PosColStart).Strumento) AndAlso (FunctionBlock(IdFB).Componenti(CntRow)(PosColStart).CasellaFunzione = 2 Or FunctionBlock(IdFB).Componenti(CntRow)(PosColStart).CasellaFunzione = 4) Then
                                CancellaComponente(3, True, CntRow, PosColStart - 1, True)
                            End If
                            FunctionBlock(IdFB).Componenti(CntRow).RemoveAt(PosColStart)

                        Next

                        FunctionBlock(IdFB).Dimensione_X -= 1

                    Next

                    ' If the selection now runs past the narrower grid, the cursor collapses to
                    ' the last column. For example, width 7 with Col 5 and DimCol 3 gives 8 > 7,
                    ' so Col becomes 6 and DimCol 1.
                    If CursoreLadder.Col + CursoreLadder.DimCol > FunctionBlock(IdFB).Dimensione_X Then
                        CursoreLadder.Col = FunctionBlock(IdFB).Dimensione_X - 1
                        CursoreLadder.DimCol = 1
                    End If


                Else

                    ' Same column removal as above, applied to the current network.
                    For CntColStart As Integer = CursoreLadder.Col To CursoreLadder.Col + CursoreLadder.DimCol - 1

                        If Network(IdNet).Dimensione_X <= 6 Then
                            MessageBox.Show(ResourcesLang(722) & vbCrLf & ResourcesLang(953) & CByte(6), ResourcesLang(720), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit For
                        End If

                        For CntRow As Integer = 0 To Network(IdNet).Dimensione_Y - 1
                            If PosColStart < Network(IdNet).Dimensione_X AndAlso StrLadder_4_Caselle(Network(IdNet).Componenti(CntRow)(PosColStart).Strumento) AndAlso (Network(IdNet).Componenti(CntRow)(PosColStart).CasellaFunzione = 2 Or Network(IdNet).Componenti(CntRow)(PosColStart).CasellaFunzione = 4) Then
                                CancellaComponente(2, True, CntRow, PosColStart - 1, True)
                            End If
                            Network(IdNet).Componenti(CntRow).RemoveAt(PosColStart)

                        Next

                        Network(IdNet).Dimensione_X -= 1

                    Next

                    If CursoreLadder.Col + CursoreLadder.DimCol > Network(IdNet).Dimensione_X Then
                        CursoreLadder.Col = Network(IdNet).Dimensione_X - 1
                        CursoreLadder.DimCol = 1
                    End If
                End If

                ' The grid is refreshed before the closing undo snapshot is taken.
                AggiornaDataGridViewNetwork(True)
                SalvaUndo(2, False)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "Function Block"
    ''' <summary>
    ''' Inserts an empty block at PosFB and makes it current. It then resets the cursor and builds
    ''' six empty columns, which matches the 6-column minimum enforced elsewhere. If FlgRequestName
    ''' is set, the settings dialog opens with FlgOnLoad raised.
    ''' </summary>
    Public Sub AggiungiFunctionBlock(PosFB As Integer, FlgRequestName As Boolean)

        Try

            ' Appending at the end needs no renumbering. Inserting at 1 among three blocks moves
            ' positions 1 and 2 to 2 and 3, which are renamed FB..2 and FB..3.
            If PosFB <> FunctionBlock.Count Then
                For Each TmpStrFB As StrutturaFunctionBlock In FunctionBlock
                    If TmpStrFB.Posizione >= PosFB Then
                        TmpStrFB.Posizione += 1
                        TmpStrFB.Nome = "FB.." & TmpStrFB.Posizione
                    End If
                Next
            End If

            FunctionBlock.Insert(PosFB, New StrutturaFunctionBlock)
            IdFB = PosFB
            FunctionBlock(IdFB).Posizione = PosFB
            FunctionBlock(IdFB).Nome = "FB.." & PosFB 'Semplifica ricerca nel codice
            FunctionBlock(IdFB).Titolo = ResourcesLang(1000)

            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1

            For CntCol As Integer = 0 To 5
                CreaRigaVuotaComponenti(3, CntCol, False)
            Next

            If FlgRequestName Then
                FlgOnLoad = True
                frmImpostazioniNetwork.ShowDialog()
                FlgOnLoad = False
            End If

            AggiornaElencoVarFB()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Refuses to delete the last remaining block, and does nothing further when FlgDeleteX is set.
    ''' Otherwise, in programming mode, it refuses while any network still uses the block (the Cmd 0
    ''' search reports the first such cell), then asks for confirmation.
    ''' </summary>
    Public Sub CancellaFunctionBlock(PosFB As Integer, FlgDeleteX As Boolean)

        Try

            If FunctionBlock.Count = 1 Then
                MessageBox.Show(ResourcesLang(1020), ResourcesLang(1000), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            If Not FlgDeleteX Then

                If Terminale.Programmazione AndAlso Network IsNot Nothing AndAlso Not CercaIstanzeBloccoFunzione(0, PosFB) Then
                    Return
                End If

                If MessageBox.Show(ResourcesLang(1007) & " '" & FunctionBlock(IdFB).Nome & " : " & FunctionBlock(IdFB).Titolo & "' ! " & ResourcesLang(436), ResourcesLang(23) & " " & ResourcesLang(1000), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    SalvaUndo(6, True)

                    ' The loop runs in ascending order and moves references to every later block
                    ' down by one, to match the renumbering that follows. Deleting block 1 of 4
                    ' turns Fronte 2 into 1 and then 3 into 2. A descending loop would shift the
                    ' old 3s twice.
                    For i As Integer = PosFB + 1 To FunctionBlock.Count - 1

                        If Network IsNot Nothing Then CercaIstanzeBloccoFunzione(2, i)

                    Next

                    EseguiCancellazioneFunctionBlock(PosFB)

                    SalvaUndo(6, False)

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the entry, closes the gap in Posizione and names, and clamps IdFB to the last index.
    ''' Network references and undo are left to the caller.
    ''' </summary>
    Public Sub EseguiCancellazioneFunctionBlock(IdF As Integer)

        FunctionBlock.RemoveAt(IdF)
        For j As Integer = 0 To FunctionBlock.Count - 1
            If FunctionBlock(j).Posizione > IdF Then
                FunctionBlock(j).Posizione -= 1
                FunctionBlock(j).Nome = "FB.." & FunctionBlock(j).Posizione
            End If
        Next

        If IdFB >= FunctionBlock.Count Then
            IdFB = FunctionBlock.Count - 1
        End If

        CursoreLadder.Col = 0
        CursoreLadder.DimCol = 1
        CursoreLadder.Row = 0
        CursoreLadder.DimRow = 1

    End Sub

    ''' <summary>
    ''' Scans every cell of every network for Strumento 13 with Fronte = PosFB, and expects Network
    ''' to be set. Cmd 0 warns with the network, row and column and returns False at the first
    ''' match. Cmd 1 rebuilds each match's input/output lists. Cmd 2 retargets each match to
    ''' PosFB-1. In every other case it returns True.
    ''' </summary>
    Public Function CercaIstanzeBloccoFunzione(Cmd As Integer, PosFB As Integer) As Boolean

        For IdN As Integer = 0 To Network.Count - 1

            For r As Integer = 0 To Network(IdN).Dimensione_Y - 1

                For c As Integer = 0 To Network(IdN).Dimensione_X - 1

                    If Network(IdN).Componenti(r)(c).Strumento = 13 AndAlso Network(IdN).Componenti(r)(c).Fronte = PosFB Then

                        Select Case Cmd

                            Case 0

                                MessageBox.Show(ResourcesLang(1058) & " " & Network(IdN).Nome & " : " & Network(IdN).Titolo & vbCrLf & ResourcesLang(63) & " : " & r.ToString & " - " & ResourcesLang(64) & " : " & c.ToString, ResourcesLang(23) & " " & ResourcesLang(1000), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Return False

                            Case 1

                                Funzioni_Ladder.EstraiInpOutFB(Network(IdN).Componenti(r)(c))
                                If frmSceltaFB.ImpostaInpOutFB(IdFB, False) Then
                                    ' Data(0) and Data(1) take the lists built by ImpostaInpOutFB,
                                    ' and CompImage is cleared.
                                    Network(IdN).Componenti(r)(c).Data(0) = ElencoINP
                                    Network(IdN).Componenti(r)(c).Data(1) = ElencoOUT
                                    Network(IdN).Componenti(r)(c).CompImage = Nothing
                                End If

                            Case 2

                                Network(IdN).Componenti(r)(c).Indirizzo = "FB.." & (PosFB - 1).ToString
                                Network(IdN).Componenti(r)(c).Fronte = PosFB - 1
                                Network(IdN).Componenti(r)(c).CompImage = Nothing

                        End Select

                    End If
                Next

            Next

        Next

        Return True

    End Function

    ''' <summary>
    ''' Adds a variable to the current block, up to 100 per block.
    ''' </summary>
    Private Sub btnAggiungiVarFB_Click(sender As Object, e As EventArgs) Handles btnAggiungiVarFB.Click

        Dim BOXDATA As String

        If Not ModificheAttive(True) Then Exit Sub

        If FunctionBlock(IdFB).ElencoVarFB.Count >= 100 Then
            MessageBox.Show(ResourcesLang(401), ResourcesLang(1018), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The default name is the count padded to 3 digits, and the prompt shows the next ordinal.
        ' With 7 variables the default is VAR_FB_007 and the prompt shows [8].
        BOXDATA = InputBox(ResourcesLang(235) & If(FunctionBlock(IdFB).ElencoVarFB.Count < 0, String.Empty, " [" & (FunctionBlock(IdFB).ElencoVarFB.Count + 1).ToString & "]") & vbCrLf & "[MAX 20 char]", ResourcesLang(220), "VAR_FB_" & FunctionBlock(IdFB).ElencoVarFB.Count.ToString.PadLeft(3, "0"c))

        ' An empty reply, which InputBox also returns on Cancel, adds nothing.
        If BOXDATA = String.Empty Then Return

        SalvaUndo(2, True)

        FunctionBlock(IdFB).ElencoVarFB.Add(New StrutturaVariabileFunctionBlock)
        ' Names longer than ALTEZZA_BAR characters are truncated.
        If BOXDATA.Length > ALTEZZA_BAR Then
            FunctionBlock(IdFB).ElencoVarFB(FunctionBlock(IdFB).ElencoVarFB.Count - 1).Indirizzo = BOXDATA.Substring(0, ALTEZZA_BAR)
        Else
            FunctionBlock(IdFB).ElencoVarFB(FunctionBlock(IdFB).ElencoVarFB.Count - 1).Indirizzo = BOXDATA
        End If
        ' The operand is "DATA" plus Separatore plus the lowest DATA index that this block does
        ' not use yet.
        FunctionBlock(IdFB).ElencoVarFB(FunctionBlock(IdFB).ElencoVarFB.Count - 1).Operando = "DATA" & Separatore & CercaPrimoIndirizzoLibero("DATA").ToString
        FunctionBlock(IdFB).ElencoVarFB(FunctionBlock(IdFB).ElencoVarFB.Count - 1).Tipo = If(Not rbOut.Checked, "INPUT", "OUTPUT")
        AggiornaElencoVarFB()
        ' Existing network cells for this block are refreshed so that they pick up the new
        ' variable.
        CercaIstanzeBloccoFunzione(1, IdFB)
        SalvaUndo(2, False)

    End Sub

    ''' <summary>
    ''' Scans IniDataFB to FinDataFB for "DATA", or IniFlagFB to FinFlagFB for any other type, and
    ''' returns the first index that no variable of the current block uses.
    ''' </summary>
    Public Function CercaPrimoIndirizzoLibero(TipoVarFB As String) As Integer

        Dim FlgUsed As Boolean

        For i As Integer = If(TipoVarFB = "DATA", IniDataFB, IniFlagFB) To If(TipoVarFB = "DATA", FinDataFB, FinFlagFB)
            FlgUsed = False
            For j As Integer = 0 To FunctionBlock(IdFB).ElencoVarFB.Count - 1
                If FunctionBlock(IdFB).ElencoVarFB(j).Operando = TipoVarFB & Separatore & i.ToString Then
                    FlgUsed = True
                    Exit For
                End If
            Next
            If Not FlgUsed Then Return i
        Next

        ' If every index is taken, the start of the range is returned, which duplicates an operand
        ' already in use.
        Return If(TipoVarFB = "DATA", IniDataFB, IniFlagFB)

    End Function

    ''' <summary>
    ''' Deletes the selected variable after confirmation, then updates the list and the block's
    ''' network cells.
    ''' </summary>
    Private Sub btnCancellaVarFB_Click(sender As Object, e As EventArgs) Handles btnCancellaVarFB.Click

        Try

            Dim ReturnMsgBox As MsgBoxResult

            If Not ModificheAttive(True) Then Exit Sub

            ' Nothing happens when no grid row is current.
            If dgvVarFB.CurrentCellAddress.Y < 0 Then Exit Sub


            ReturnMsgBox = MsgBox(ResourcesLang(240) & " Var n^ " & dgvVarFB.CurrentCellAddress.Y & " : [" & dgvVarFB.Item(0, dgvVarFB.CurrentCellAddress.Y).Value.ToString & "]", vbOKCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, ResourcesLang(221))

            ' Only a Yes result deletes the variable.
            If ReturnMsgBox = MsgBoxResult.Yes Then
                SalvaUndo(2, True)
                ' The list index is read from the row header cell, not from the grid row number,
                ' so each header must hold its variable's position in ElencoVarFB.
                FunctionBlock(IdFB).ElencoVarFB.RemoveAt(CInt(dgvVarFB.Rows(dgvVarFB.CurrentCellAddress.Y).HeaderCell.Value))
                AggiornaElencoVarFB()
                CercaIstanzeBloccoFunzione(1, IdFB)
                SalvaUndo(2, False)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
#End Region


End Class
