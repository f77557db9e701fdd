' Lets the user pick a function block from a list and place it as a 2x2 group of cells at
' PosStartX/PosStartY in network IdNet. On OK, ImpostaInpOutFB first collects one operand per
' block variable, asking for each through frmParametroFB, and builds the ElencoINP/ElencoOUT
' strings. The four cells are then filled from those strings, and FlgOK tells the caller whether
' the block was placed. Option Compare Text makes the = and <> string tests case-insensitive, so a
' Tipo of "input" also counts as an input.
Option Compare Text

Public Class frmSceltaFB

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Controllo se esiste risorsa memoria
        Dim RisImpostazione = ImpostaInpOutFB(cmbElencoFB.SelectedIndex, True)
        If Not RisImpostazione Then
            ' Esce senza fare niente, blocco funzione con risorse indefinite
            Me.Close()
            Exit Sub
        End If

        ' The undo snapshot is saved before the four cells are cleared and overwritten, so one
        ' undo restores what was there before.
        SalvaUndo(1, True)

        LiberaSpazio_4_Caselle()


        Dim NumCasella As Integer = 0
        Dim RigaSelect As Integer
        ' Inserimento del Blocco Funzione
        For RigaSelect = 0 To 1
            For ColSelect = 0 To 1
                ' Verifica se aumentare dimensione X
                If PosStartX + ColSelect > Network(IdNet).Dimensione_X - 1 Then MDIMain.CreaColonnaVuotaComponenti(Network(IdNet).Dimensione_X, True)
                ' Verifica se aumentare dimensione Y
                If PosStartY + RigaSelect > Network(IdNet).Dimensione_Y - 1 Then MDIMain.CreaRigaVuotaComponenti(SelectView, Network(IdNet).Dimensione_Y, True)

                ' Punta nella Struttura Componenti
                With Network(IdNet).Componenti(PosStartY + RigaSelect)(PosStartX + ColSelect)
                    ' Prepara la Struttura Componenti per assegnazione dati
                    For i = 0 To 3
                        .Data(i) = String.Empty
                        .DecHex(i) = True
                        .ConSegno(i) = False
                        .Puntatore(i) = False
                    Next

                    ' Imposta Struttura Componenti per Blocco Funzione
                    .Indirizzo = FunctionBlock(cmbElencoFB.SelectedIndex).Nome

                    ' Aggiorna Dati del Componente con Elenco Ingressi e Uscite
                    .Data(0) = ElencoINP
                    .Data(1) = ElencoOUT
                    .Data(2) = String.Empty
                    .Data(3) = String.Empty

                    .Commento = lblCommento.Text

                    .Incondizionato = chkIncondizionato.Checked
                    .Mascherato = chkMascherato.Checked
                    ' Fronte stores the block's index in FunctionBlock, and the load handler reads
                    ' it back to reselect the block when the form is reopened on an existing
                    ' block.
                    .Fronte = cmbElencoFB.SelectedIndex

                    ' CasellaFunzione 1 to 4 records each cell's position within the block, in the
                    ' visiting order above.
                    Select Case NumCasella
                        Case 0
                            .CasellaFunzione = 1
                        Case 1
                            .CasellaFunzione = 2
                        Case 2
                            .CasellaFunzione = 3
                        Case 3
                            .CasellaFunzione = 4
                    End Select

                    .CompImage = Nothing

                    NumCasella += 1
                End With
            Next
        Next

        FlgOK = True

        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        FlgOK = False

        Me.Close()

    End Sub

    Private Sub frmSceltaFB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = SceltaIconaForm()

        AggiornaTesti()

        ' Carica Elenco Blocco Funzione
        cmbElencoFB.Items.Clear()

        For i = 0 To FunctionBlock.Count - 1
            cmbElencoFB.Items.Add(FunctionBlock(i).Nome)
        Next

        ' When the cell already holds a function block (Strumento 13), its flags and block are
        ' preselected. Setting SelectedIndex also fires SelectedIndexChanged, which fills
        ' lblCommento.
        If Network(IdNet).Componenti(PosStartY)(PosStartX).Strumento = 13 Then
            chkIncondizionato.Checked = Network(IdNet).Componenti(PosStartY)(PosStartX).Incondizionato
            chkMascherato.Checked = Network(IdNet).Componenti(PosStartY)(PosStartX).Mascherato
            cmbElencoFB.SelectedIndex = Network(IdNet).Componenti(PosStartY)(PosStartX).Fronte
        Else
            chkIncondizionato.Checked = False
            chkMascherato.Checked = False
            cmbElencoFB.SelectedIndex = 0
        End If

    End Sub

    Private Sub AggiornaTesti()

        Try

            Me.Text = ResourcesLang(1021)

            ' Aggiorna Testi Finestra
            Me.lblNomeBloccoFunzione.Text = ResourcesLang(1000)

            Me.btnAnnulla.Text = ResourcesLang(10) & " [ESC]"
            Me.btnOK.Text = "OK [ENTER]"

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmbElencoFB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbElencoFB.SelectedIndexChanged

        Dim IdFB As Integer

        IdFB = cmbElencoFB.SelectedIndex

        ' SelectedIndex is -1 when nothing is selected, so out-of-range values just clear the
        ' label.
        If IdFB < 0 OrElse IdFB > FunctionBlock.Count - 1 Then
            lblCommento.Text = String.Empty
            Exit Sub
        End If

        ' Gives "Titolo : Commento", or only Titolo when Commento is empty. btnOK stores this text
        ' as the cell's comment.
        lblCommento.Text = FunctionBlock(IdFB).Titolo & If(FunctionBlock(IdFB).Commento <> String.Empty, " : ", String.Empty) & FunctionBlock(IdFB).Commento

    End Sub

    ''' <summary>
    ''' Builds the two lists by appending one operand and a comma per variable, in declaration
    ''' order. For example, variables INPUT, OUTPUT, INPUT give "I:a,c," and "O:b,".
    ''' </summary>
    Public Function ImpostaInpOutFB(ByVal SelectFB As Integer, ByVal FlgAskParam As Boolean) As Boolean

        ElencoINP = "I:"
        ElencoOUT = "O:"

        Dim IdInp As Integer = 0
        Dim IdOut As Integer = 0

        ' Scorre le variabili del Blocco Funzione
        For IdVar = 0 To FunctionBlock(SelectFB).ElencoVarFB.Count - 1

            ' These shared fields pass the current block, variable and proposed operand to
            ' frmParametroFB, and ParamSelect is appended after the dialog closes.
            IdFBInsert = SelectFB
            IdVarFBIns = IdVar
            ParamSelect = String.Empty

            If FunctionBlock(SelectFB).ElencoVarFB(IdVar).Tipo = "INPUT" Then
                If ElencoInpFB IsNot Nothing Then
                    ' Inputs and outputs keep separate counters, so the n-th input takes the n-th
                    ' entry of ElencoInpFB. An entry is used only if it is non-empty and found in
                    ' IdOperandi.
                    If ElencoInpFB.Count() > IdInp AndAlso ElencoInpFB(IdInp) <> String.Empty AndAlso IdOperandi.ContainsKey(ElencoInpFB(IdInp)) Then
                        ParamSelect = ElencoInpFB(IdInp)
                    End If
                End If
                IdInp += 1
            Else
                If ElencoOutFB IsNot Nothing Then
                    If ElencoOutFB.Count() > IdOut AndAlso ElencoOutFB(IdOut) <> String.Empty AndAlso IdOperandi.ContainsKey(ElencoOutFB(IdOut)) Then
                        ParamSelect = ElencoOutFB(IdOut)
                    End If
                End If
                IdOut += 1
            End If

            If FlgAskParam Then
                FlgParamRisorsa = 0
                My.Forms.frmParametroFB.ShowDialog()
                If Not FlgOK Then Return False
            Else
                ' Without the dialog, a missing operand gets a default. So does one whose
                ' DATA/FLAG kind differs from the variable's Operando: DATA gets "DATA" &
                ' Separatore & "1000", and anything else gets the FLAG default.
                If ParamSelect = String.Empty OrElse (FunctionBlock(SelectFB).ElencoVarFB(IdVar).Operando.StartsWith("DATA") And ParamSelect.StartsWith("FLAG")) OrElse (FunctionBlock(SelectFB).ElencoVarFB(IdVar).Operando.StartsWith("FLAG") And ParamSelect.StartsWith("DATA")) Then
                    If FunctionBlock(SelectFB).ElencoVarFB(IdVar).Operando.StartsWith("DATA") Then
                        ParamSelect = "DATA" & Separatore & "1000"
                    Else
                        ParamSelect = "FLAG" & Separatore & "100"
                    End If
                End If
            End If

            If FunctionBlock(SelectFB).ElencoVarFB(IdVar).Tipo = "INPUT" Then
                ElencoINP = ElencoINP & ParamSelect & ","
            Else
                ElencoOUT = ElencoOUT & ParamSelect & ","
            End If

        Next

        Return True

    End Function

End Class
