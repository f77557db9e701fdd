' Manages the CAN node list on the project options form: a grid shows the nodes in NodiCAN, and
' detail boxes show the address, four parameters and four PDO slots of the selected node.
' AggiornaElencoNodi rebuilds the grid from the list after each deletion, with FlgOnLoad set so
' selection events raised during the rebuild are ignored. On a selection change, the detail boxes
' are first saved into the node recorded in IdSelItem(1), and then the new node is loaded and
' recorded there. After a rebuild, grid row i shows node i, and column 0 holds its 1-based number.
' Option Compare Text makes every string = and <> here case-insensitive, so a name edit that only
' changes letter case is not written back by EseguiSalvataggioNodo.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit


Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Gestione Nodi"

    Private Sub CancellaNodo(sender As Object, e As EventArgs) Handles btnCancellaNodo.Click
        Try
            Dim idR As Integer
            Dim resp As DialogResult

            ' Column 0 holds the 1-based node number, so subtracting 1 gives the NodiCAN index.
            idR = CInt(dgvNodi(0, dgvNodi.CurrentCellAddress.Y).Value) - 1
            resp = MessageBox.Show(ResourcesLang(382) & vbNewLine & (idR + 1).ToString & " : " & NodiCAN(idR).Nome, ResourcesLang(248), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If resp = Windows.Forms.DialogResult.Yes Then
                NodiCAN.RemoveAt(idR)
                Call AggiornaElencoNodi()
            End If

        Catch ex As Exception
            ' This catch block, like the others on this form, clears FlgOK and closes the form
            ' after showing the error.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub btnCancellaXNodi_Click(sender As Object, e As EventArgs) Handles btnCancellaXNodi.Click
        Dim i As Integer
        Dim idc As Integer

        Try
            ' Problema dei Modali Annidati - modale figlio richiama il genitore
            ImgBackRichiesta = 16
            frmRichiesta.lblRichiesta.Text = ResourcesLang(971)
            frmRichiesta.Text = ResourcesLang(23) & " X " & ResourcesLang(210)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3 'Numero massimo di variabili
            ' StartIdVar and ImgBackRichiesta are set before the dialog opens because frmRichiesta
            ' reads them from shared state, and Risposta is read back after it closes.
            StartIdVar = dgvNodi.SelectedRows(0).Index
            frmRichiesta.ShowDialog()

            ' An empty answer ends the handler without deleting anything.
            If Risposta = String.Empty Then Exit Sub

            For i = 0 To CInt(Risposta) - 1
                ' The grid is not refreshed inside the loop, so idc is the same on every pass and
                ' consecutive nodes are removed as later ones shift down. For example, row number
                ' 3 with answer "2" removes the original nodes 3 and 4. Asking for more nodes than
                ' remain makes RemoveAt throw, and the catch block handles it.
                idc = CInt(dgvNodi(0, dgvNodi.CurrentCellAddress.Y).Value) - 1
                NodiCAN.RemoveAt(idc)
            Next

            Call AggiornaElencoNodi()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub AggiornaElencoNodi()
        Try
            btnCancellaNodo.Enabled = False
            btnCancellaXNodi.Enabled = False

            ' This flag stops dgvNodi_SelectionChanged from saving or loading while rows are
            ' cleared and added.
            FlgOnLoad = True
            dgvNodi.Rows.Clear()

            ' With no nodes, the delete buttons stay disabled and the detail boxes are hidden.
            If NodiCAN.Count = 0 Then
                Call NascondiDatiNodo()
                FlgOnLoad = False
                Exit Sub
            End If

            dgvNodi.Rows.Add(NodiCAN.Count)

            Dim i As Integer
            Dim j As Integer

            ' Item Celle Combobox
            ColTipoNodo.Items.Clear()
            ' The combo box items are filled before any cell value is set, because a combo box
            ' cell value must be one of its items.
            For i = 0 To ElencoNodi.Count - 1
                ColTipoNodo.Items.Add(ElencoNodi.Item(i))
            Next

            ColEnaNodo.Items.Clear()
            For j = 0 To ElencoEnaExpa.Count - 1
                ColEnaNodo.Items.Add(ElencoEnaExpa(j))
            Next

            ' Dati Nodi
            For Each row As DataGridViewRow In Me.dgvNodi.Rows
                dgvNodi(0, row.Index).Value = (row.Index + 1).ToString
                dgvNodi(1, row.Index).Value = NodiCAN(row.Index).Nome
                ' Type is stored as the text of an index into ElencoNodi. For example, "2" shows
                ' ElencoNodi(2).
                dgvNodi(2, row.Index).Value = ElencoNodi.Item(CInt(NodiCAN(row.Index).Type))
                ' ElencoEnaExpa(0) stands for enabled and ElencoEnaExpa(1) for disabled, and
                ' EseguiSalvataggioNodo reverses this mapping.
                dgvNodi(3, row.Index).Value = If(NodiCAN(row.Index).EnaNodo = True, ElencoEnaExpa(0), ElencoEnaExpa(1))
            Next

            btnCancellaNodo.Enabled = True
            btnCancellaXNodi.Enabled = True

            If NodiCAN.Count > 0 AndAlso dgvNodi.SelectedRows.Count = 1 Then
                Call CaricaDatiNodo()
            Else
                Call NascondiDatiNodo()
            End If

            FlgOnLoad = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub
    Private Sub NascondiDatiNodo()
        GroupBoxIdPdo.Visible = False
        GroupBoxParamNodo.Visible = False
    End Sub
    ''' <summary>
    ''' Writes grid row IdN and the detail boxes back into NodiCAN(IdN). It relies on grid row IdN
    ''' still showing node IdN.
    ''' </summary>
    Private Sub EseguiSalvataggioNodo(ByVal IdN As Integer)
        Dim i As Byte
        Dim chkIdPDO As KryptonCheckBox()
        Dim txtNumBytePDO As KryptonTextBox()
        Dim txtParametro As KryptonTextBox()
        Dim txtDataPDO As KryptonTextBox()

        ' An index left over from a removed or missing node is ignored.
        If IdN < 0 Or IdN > (NodiCAN.Count - 1) Then Exit Sub

        If NodiCAN(IdN).Nome <> dgvNodi(1, IdN).Value.ToString Then NodiCAN(IdN).Nome = dgvNodi(1, IdN).Value.ToString
        ' A changed type is stored as the position of the chosen text in ElencoNodi, converted to
        ' a string.
        If ElencoNodi.Item(CInt(NodiCAN(IdN).Type)) <> dgvNodi(2, IdN).Value.ToString Then NodiCAN(IdN).Type = ElencoNodi.IndexOf(dgvNodi(2, IdN).Value.ToString).ToString
        If NodiCAN(IdN).EnaNodo <> If(dgvNodi(3, IdN).Value.ToString = ElencoEnaExpa(0), True, False) Then NodiCAN(IdN).EnaNodo = If(dgvNodi(3, IdN).Value.ToString = ElencoEnaExpa(0), True, False)
        If NodiCAN(IdN).AddrNode <> txtNodeAddr.Text Then NodiCAN(IdN).AddrNode = txtNodeAddr.Text

        ' Slot i pairs txtParametro(i) with chkIdPDO(i+1), txtNumBytePDO(i+1) and txtDataPDO(i+1).
        For i = 0 To 3
            txtParametro = {txtParametro0, txtParametro1, txtParametro2, txtParametro3}
            chkIdPDO = {chkIdPDO1, chkIdPDO2, chkIdPDO3, chkIdPDO4}
            txtNumBytePDO = {txtNumBytePDO1, txtNumBytePDO2, txtNumBytePDO3, txtNumBytePDO4}
            txtDataPDO = {txtDataPDO1, txtDataPDO2, txtDataPDO3, txtDataPDO4}

            If NodiCAN(IdN).Param(i) <> txtParametro(i).Text Then NodiCAN(IdN).Param(i) = txtParametro(i).Text
            If NodiCAN(IdN).IdPDO(i) <> chkIdPDO(i).Checked Then NodiCAN(IdN).IdPDO(i) = chkIdPDO(i).Checked
            If NodiCAN(IdN).NumBytePDO(i) <> txtNumBytePDO(i).Text Then NodiCAN(IdN).NumBytePDO(i) = txtNumBytePDO(i).Text
            If NodiCAN(IdN).AddrPDO(i) <> txtDataPDO(i).Text Then NodiCAN(IdN).AddrPDO(i) = txtDataPDO(i).Text
        Next
    End Sub
    Private Sub CaricaDatiNodo()
        GroupBoxIdPdo.Visible = True
        GroupBoxParamNodo.Visible = True

        ' Y is -1 when the grid has no current cell. In that case the boxes are shown but not
        ' filled.
        If dgvNodi.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim idD As Integer

        idD = CInt(dgvNodi(0, dgvNodi.CurrentCellAddress.Y).Value) - 1
        Call EseguiCaricamentoNodo(idD)
        ' Remembers which node the boxes now show, so the next selection change saves them into
        ' that node.
        IdSelItem(1) = idD
    End Sub
    Private Sub EseguiCaricamentoNodo(ByVal IdN As Integer)
        Dim i As Byte
        Dim chkIdPDO As KryptonCheckBox()
        Dim txtNumBytePDO As KryptonTextBox()
        Dim txtParametro As KryptonTextBox()
        Dim txtDataPDO As KryptonTextBox()

        If IdN < 0 Or IdN > (NodiCAN.Count - 1) Then Exit Sub

        txtNodeAddr.Text = NodiCAN(IdN).AddrNode

        For i = 0 To 3
            txtParametro = {txtParametro0, txtParametro1, txtParametro2, txtParametro3}
            chkIdPDO = {chkIdPDO1, chkIdPDO2, chkIdPDO3, chkIdPDO4}
            txtNumBytePDO = {txtNumBytePDO1, txtNumBytePDO2, txtNumBytePDO3, txtNumBytePDO4}
            txtDataPDO = {txtDataPDO1, txtDataPDO2, txtDataPDO3, txtDataPDO4}

            txtParametro(i).Text = NodiCAN(IdN).Param(i)
            chkIdPDO(i).Checked = NodiCAN(IdN).IdPDO(i)
            txtNumBytePDO(i).Text = NodiCAN(IdN).NumBytePDO(i)
            ' Short PDO addresses are padded with zeros to two characters. For example, "5"
            ' becomes "05", and "A3" stays as it is.
            txtDataPDO(i).Text = NodiCAN(IdN).AddrPDO(i).PadLeft(2, "0"c)
        Next
    End Sub

    Private Sub dgvNodi_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNodi.CellValueChanged
        Dim IdN As Integer

        ' Only edits to the name column are handled here. Type and enable changes are picked up
        ' when the selection changes.
        If dgvNodi.CurrentCellAddress.X <> 1 Then Exit Sub

        IdN = CInt(dgvNodi(0, dgvNodi.CurrentCellAddress.Y).Value) - 1
        If dgvNodi(1, dgvNodi.CurrentCellAddress.Y).Value IsNot Nothing AndAlso dgvNodi(1, dgvNodi.CurrentCellAddress.Y).Value.ToString <> String.Empty Then
            NodiCAN(IdN).Nome = dgvNodi(1, dgvNodi.CurrentCellAddress.Y).Value.ToString
        Else
            ' An empty name is replaced by the previous one. Setting the cell raises this event
            ' again, but the restored value is not empty, so it is simply stored back.
            dgvNodi(1, dgvNodi.CurrentCellAddress.Y).Value = NodiCAN(IdN).Nome
        End If
    End Sub
    Private Sub dgvNodi_SelectionChanged(sender As Object, e As EventArgs) Handles dgvNodi.SelectionChanged
        Try
            If FlgOnLoad = True Then Exit Sub

            ' Saving comes before loading, so edits in the detail boxes reach the previously
            ' selected node before the boxes are overwritten.
            Call EseguiSalvataggioNodo(IdSelItem(1))

            If dgvNodi.SelectedRows.Count = 1 Then
                Call CaricaDatiNodo()
            Else
                Call NascondiDatiNodo()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub IdPDO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim IdPdo As KryptonCheckBox = DirectCast(sender, KryptonCheckBox)
        Dim chkIdPDO As KryptonTextBox()
        Dim txtDataPDO As KryptonTextBox()

        chkIdPDO = {txtNumBytePDO1, txtNumBytePDO2, txtNumBytePDO3, txtNumBytePDO4}
        txtDataPDO = {txtDataPDO1, txtDataPDO2, txtDataPDO3, txtDataPDO4}

        ' The check box Tag, from 0 to 3, selects the matching byte-count and data boxes, which
        ' are enabled only while the box is checked.
        chkIdPDO(Convert.ToInt32(IdPdo.Tag)).Enabled = IdPdo.Checked
        txtDataPDO(Convert.ToInt32(IdPdo.Tag)).Enabled = IdPdo.Checked
    End Sub
#End Region
End Class
