' The form edits the expansion modules of the terminal being configured. On load it fills a grid
' from TmpExpa and three checkboxes from TmpTerm, and renumbers node addresses whenever a type
' changes. On OK it writes the grid back into TmpExpa and TmpTerm. TmpExpa is indexed by grid row,
' so it must have an entry for every row created from frmOpzioniProgetto's expansion count. Cancel
' closes without writing anything. Option Compare Text makes every type-name comparison here
' case-insensitive.
Option Compare Text

Public Class frmConfiguraEspansioni

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        For Each Riga As DataGridViewRow In dgvConfigEspansioni.Rows
            ' Validation runs before anything is written. A KS 512 row whose node address is above
            ' 7 aborts the whole save with a warning and leaves the form open.
            If dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "KS 512" Then
                If CInt(dgvConfigEspansioni(3, Riga.Index).Value) > 7 Then
                    MessageBox.Show(ResourcesLang(1147) & vbNewLine & ResourcesLang(224) & " = " & dgvConfigEspansioni(3, Riga.Index).Value.ToString(), ResourcesLang(205) & " : " & ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
        Next

        TmpTerm.FlgDisplay = chkDisplay.Checked
        TmpTerm.FlgIndoor = chkLettoreInterno.Checked
        TmpTerm.FlgOutdoor = chkLettoreEsterno.Checked
        For Each Riga As DataGridViewRow In dgvConfigEspansioni.Rows
            ' The shown type is matched back to a key of ElencoTipiExpa. If no key matches,
            ' TypeExpa keeps its previous value.
            For I = 0 To ElencoTipiExpa.Keys.Count - 1
                If dgvConfigEspansioni(1, Riga.Index).Value.ToString() = ElencoTipiExpa.Keys(I) Then
                    TmpExpa(Riga.Index).TypeExpa = ElencoTipiExpa.Keys(I)
                    Exit For
                End If
            Next

            ' A row counts as enabled only when its cell shows the first entry of ElencoEnaExpa,
            ' the same entry CaricaDataGrid uses for enabled rows.
            TmpExpa(Riga.Index).EnaExpa = dgvConfigEspansioni(2, Riga.Index).Value.ToString() = ElencoEnaExpa(0)

            ' And binds tighter than OrElse, so this reads (ARM And SEM 4424R) OrElse (option 15
            ' And KS 512). Only these rows have an editable column 4, and other rows keep their
            ' old DataAnalog.
            If Terminale.Microprocessore.Contains("ARM") And dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "SEM 4424R" OrElse Terminale.Opzioni(15) And dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "KS 512" Then
                TmpExpa(Riga.Index).DataAnalog = dgvConfigEspansioni(4, Riga.Index).Value.ToString()
            End If

        Next
        Close()
    End Sub

    Private Sub frmConfiguraEspansioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Headers and texts are set before the grid is filled, because CaricaDataGrid may close
        ' the form on error.
        Icon = SceltaIconaForm()
        AggiornaTestiConfigEspansioni()
        CaricaDataGrid()
    End Sub

    Private Sub AggiornaTestiConfigEspansioni()

        Text = ResourcesLang(205)   ' "Configura Espansioni"
        btnAnnulla.Text = ResourcesLang(10)     ' "Annulla"
        gbExtraInputs.Text = ResourcesLang(219)         '"Ingressi Extra"
        chkDisplay.Text = ResourcesLang(216) & " : " & ResourcesLang(677)       '"Display : locazione fissa 29d (1D h) definizione fissa 06 h"
        chkLettoreInterno.Text = ResourcesLang(211)     '"Lettore Interno : locazione fissa 30d (1E h) definizione fissa 04 h"
        chkLettoreEsterno.Text = ResourcesLang(212)     '"Lettore Esterno : locazione fissa 31d (1F h) definizione fissa 05 h"
        dgvConfigEspansioni.Columns(0).HeaderText = ResourcesLang(213)  '"Id Esp."
        dgvConfigEspansioni.Columns(1).HeaderText = ResourcesLang(214)  '"Tipo di Espansione"
        dgvConfigEspansioni.Columns(2).HeaderText = ResourcesLang(215)  '"Abilitazione"
        dgvConfigEspansioni.Columns(3).HeaderText = ResourcesLang(224)    '"Indirizzo di Nodo"
        dgvConfigEspansioni.Columns(4).HeaderText = "DATA Memory"
        dgvConfigEspansioni.Columns(4).Visible = Terminale.Microprocessore.Contains("ARM")
    End Sub

    Private Sub CaricaDataGrid()
        'Riempe la dataGrid con le descrizioni del tipo di espansione e lo stato
        Dim OffsetMod As Integer = 1
        Dim ElencoReset As New Dictionary(Of String, String)
        Try
            dgvConfigEspansioni.Rows.Clear()
            ' The row count is the selected index itself. For example, index 3 creates three rows,
            ' and index 0 creates none.
            dgvConfigEspansioni.Rows.Add(frmOpzioniProgetto.cmbNumEspansioni.SelectedIndex)
            ElencoReset.Clear()
            For I = 0 To ElencoTipiExpa.Keys.Count - 1
                ' On non-ARM processors five types are dropped, and without option 15 KS 512 is
                ' dropped too. ElencoReset keeps the rest and feeds the type combo column.
                If Not Terminale.Microprocessore.Contains("ARM") And (ElencoTipiExpa.Keys(I) = "SEM 4424R" Or ElencoTipiExpa.Keys(I) = "SEM 0808R" Or ElencoTipiExpa.Keys(I) = "KS 488" Or ElencoTipiExpa.Keys(I) = "CE080Q" Or ElencoTipiExpa.Keys(I) = "KS 533") Then Continue For
                If Not Terminale.Opzioni(15) And ElencoTipiExpa.Keys(I) = "KS 512" Then Continue For
                ElencoReset.Add(ElencoTipiExpa.Keys(I), ElencoTipiExpa.Values(I))
            Next
            ColTipoExpa.DataSource = ElencoReset.Keys.ToArray
            ColEnaExpa.DataSource = ElencoEnaExpa
            For Each Riga As DataGridViewRow In dgvConfigEspansioni.Rows
                dgvConfigEspansioni.Item(0, Riga.Index).Value = (Riga.Index + 1).ToString
                ' A stored type that is not offered falls back to the first allowed type, so the
                ' combo never holds a value outside its list.
                If Not ElencoReset.ContainsKey(TmpExpa(Riga.Index).TypeExpa) Then
                    dgvConfigEspansioni(1, Riga.Index).Value = ElencoReset.Keys(0)
                Else : dgvConfigEspansioni(1, Riga.Index).Value = TmpExpa(Riga.Index).TypeExpa
                End If
                dgvConfigEspansioni(2, Riga.Index).Value = If(TmpExpa(Riga.Index).EnaExpa, ElencoEnaExpa(0), ElencoEnaExpa(1))
                ' Addresses start at 1. A CE080Q occupies three addresses, a DLC 080G two, and any
                ' other type one. Rows typed CE080Q, DLC 080G and KS 512 get addresses 1, 4 and 6.
                dgvConfigEspansioni(3, Riga.Index).Value = OffsetMod

                If Terminale.Microprocessore.Contains("ARM") And dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "SEM 4424R" OrElse Terminale.Opzioni(15) And dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "KS 512" Then
                    ' "x" means no stored value, so an editable row starts from "1000".
                    If TmpExpa(Riga.Index).DataAnalog = "x" Then
                        dgvConfigEspansioni(4, Riga.Index).Value = "1000"
                    Else
                        dgvConfigEspansioni(4, Riga.Index).Value = TmpExpa(Riga.Index).DataAnalog
                    End If
                    dgvConfigEspansioni(4, Riga.Index).ReadOnly = False
                Else
                    dgvConfigEspansioni(4, Riga.Index).Value = "x"
                    dgvConfigEspansioni(4, Riga.Index).ReadOnly = True
                End If


                ' Any row whose address exceeds 28 is painted red. This is only a visual warning,
                ' because OK checks addresses only for KS 512.
                dgvConfigEspansioni.Rows(Riga.Index).DefaultCellStyle.BackColor = If(OffsetMod > 28, Color.Red, Color.White)
                If dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "CE080Q" Then OffsetMod += 3 Else If dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "DLC 080G" Then OffsetMod += 2 Else OffsetMod += 1
            Next
            chkDisplay.Checked = TmpTerm.FlgDisplay
            chkLettoreInterno.Checked = TmpTerm.FlgIndoor
            chkLettoreEsterno.Checked = TmpTerm.FlgOutdoor
        Catch ex As Exception
            ' On any error the expansion count is reset to 0 before the form closes, so the next
            ' opening creates no rows.
            frmOpzioniProgetto.cmbNumEspansioni.SelectedIndex = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Close()
        End Try
    End Sub

    Private Sub dgvConfigEspansioni_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvConfigEspansioni.CellValueChanged
        ' This skips header events and edits fired while the type cell is still empty.
        If e.RowIndex < 0 OrElse dgvConfigEspansioni(1, e.RowIndex).Value Is Nothing Then Exit Sub
        ' Changing one row's type shifts the addresses of every later row, so all rows are
        ' renumbered with the same rule CaricaDataGrid uses.
        If dgvConfigEspansioni.CurrentCellAddress.X = 1 Then
            Dim OffsetMod As Integer = 1
            For Each Riga As DataGridViewRow In dgvConfigEspansioni.Rows
                dgvConfigEspansioni(3, Riga.Index).Value = OffsetMod
                dgvConfigEspansioni.Rows(Riga.Index).DefaultCellStyle.BackColor = If(OffsetMod > 28, Color.Red, Color.White)
                If dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "CE080Q" Then OffsetMod += 3 Else If dgvConfigEspansioni(1, Riga.Index).Value.ToString() = "DLC 080G" Then OffsetMod += 2 Else OffsetMod += 1
            Next

            ' Only the edited row has its DATA cell refreshed. It takes the stored DataAnalog, or
            ' "1000" when none is stored.
            If Terminale.Microprocessore.Contains("ARM") And dgvConfigEspansioni(1, e.RowIndex).Value.ToString() = "SEM 4424R" OrElse Terminale.Opzioni(15) And dgvConfigEspansioni(1, e.RowIndex).Value.ToString() = "KS 512" Then
                If TmpExpa(e.RowIndex).DataAnalog = "x" Then
                    dgvConfigEspansioni(4, e.RowIndex).Value = "1000"
                Else
                    dgvConfigEspansioni(4, e.RowIndex).Value = TmpExpa(e.RowIndex).DataAnalog
                End If
                dgvConfigEspansioni(4, e.RowIndex).ReadOnly = False
            Else
                dgvConfigEspansioni(4, e.RowIndex).Value = "x"
                dgvConfigEspansioni(4, e.RowIndex).ReadOnly = True
            End If

        End If
        If dgvConfigEspansioni.CurrentCellAddress.X = 4 Then
            Dim ValoreData As Integer
            ' A numeric value at or above NumDATA is clamped to NumDATA - 1, and non-numeric text
            ' stays as typed. Setting the cell raises this event again, but the clamped value is
            ' below NumDATA, so the second pass changes nothing.
            If Integer.TryParse(Convert.ToString(dgvConfigEspansioni(4, e.RowIndex).Value), ValoreData) AndAlso ValoreData >= NumDATA Then
                dgvConfigEspansioni(4, e.RowIndex).Value = NumDATA - 1
            End If
        End If
    End Sub

End Class
