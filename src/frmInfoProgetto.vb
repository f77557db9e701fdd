' Edits six text fields of one of two records, chosen by HTML_Info(Id_TabHtml): when it is False,
' the InfoAzienda…InfoNote values; otherwise six consecutive slots of HTML_Righe. Load sets the
' captions for that mode and copies the record into the text boxes. OK compares the boxes with the
' record and writes them back, calling SalvaUndo(7, True) before the write and SalvaUndo(7, False)
' after it, but only if something differs. Cancel closes without writing. Option Compare Text
' makes every = on strings here case-insensitive, so changing only letter case (e.g. "acme" to
' "ACME") does not count as an edit.
Option Compare Text

Public Class frmInfoProgetto

    ''' <summary>
    ''' Runs the same six comparisons as the write below, against the same store, so EditatoInfo is
    ''' True when at least one field differs.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim EditatoInfo As Boolean = False

        ' Both branches must test the same flag as the write that follows, or the change check and
        ' the write would look at different records.
        If HTML_Info(Id_TabHtml) = False Then
            If InfoAzienda = txtAzienda.Text And InfoStabilimento = txtStabilimento.Text Then
                If InfoProgetto = txtProgetto.Text Then
                    If InfoVersione = txtVersione.Text Then
                        If InfoAutore = txtAutore.Text Then
                            If InfoNote = txtNote.Text Then
                                'Non fare niente
                            Else
                                EditatoInfo = True
                            End If
                        Else
                            EditatoInfo = True
                        End If
                    Else
                        EditatoInfo = True
                    End If
                Else
                    EditatoInfo = True
                End If
            Else
                EditatoInfo = True
            End If
        Else
            ' Each HTML_Info entry owns a block of six slots starting at Id_TabHtml * 6, so
            ' Id_TabHtml = 2 uses HTML_Righe(12) to HTML_Righe(17), in the same field order as the
            ' Info variables.
            If HTML_Righe(Id_TabHtml * 6 + 0) = txtAzienda.Text And HTML_Righe(Id_TabHtml * 6 + 1) = txtStabilimento.Text Then
                If HTML_Righe(Id_TabHtml * 6 + 2) = txtProgetto.Text Then
                    If HTML_Righe(Id_TabHtml * 6 + 3) = txtVersione.Text Then
                        If HTML_Righe(Id_TabHtml * 6 + 4) = txtAutore.Text Then
                            If HTML_Righe(Id_TabHtml * 6 + 5) = txtNote.Text Then
                                'Non fare niente
                            Else
                                EditatoInfo = True
                            End If
                        Else
                            EditatoInfo = True
                        End If
                    Else
                        EditatoInfo = True
                    End If
                Else
                    EditatoInfo = True
                End If
            Else
                EditatoInfo = True
            End If
        End If

        ' The True call happens before any value is overwritten, so it runs while the record still
        ' holds the old text.
        If EditatoInfo = True Then
            SalvaUndo(7, True)
        End If

        If HTML_Info(Id_TabHtml) = False Then
            InfoAzienda = txtAzienda.Text
            InfoStabilimento = txtStabilimento.Text
            InfoProgetto = txtProgetto.Text
            InfoVersione = txtVersione.Text
            InfoAutore = txtAutore.Text
            InfoNote = txtNote.Text
        Else
            HTML_Righe(Id_TabHtml * 6 + 0) = txtAzienda.Text
            HTML_Righe(Id_TabHtml * 6 + 1) = txtStabilimento.Text
            HTML_Righe(Id_TabHtml * 6 + 2) = txtProgetto.Text
            HTML_Righe(Id_TabHtml * 6 + 3) = txtVersione.Text
            HTML_Righe(Id_TabHtml * 6 + 4) = txtAutore.Text
            HTML_Righe(Id_TabHtml * 6 + 5) = txtNote.Text
        End If

        ' The matching False call runs after the new text is stored, so an unchanged OK makes
        ' neither call.
        If EditatoInfo = True Then
            SalvaUndo(7, False)
        End If

        ' The form closes whether or not anything was saved.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Discards the text boxes; neither store is touched.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F11 opens the "Info.htm" topic of NomeFileHelp; any error from the help viewer is shown as a
    ''' message box instead of propagating.
    ''' </summary>
    Private Sub frmInfoProgetto_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "Info.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Captions are set before the boxes are filled, and both use the same HTML_Info(Id_TabHtml)
    ''' test as btnOK_Click.
    ''' </summary>
    Private Sub frmInfoProgetto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()

        AggiornaTestiInfoProgetto()

        If HTML_Info(Id_TabHtml) = False Then
            txtAzienda.Text = InfoAzienda
            txtStabilimento.Text = InfoStabilimento
            txtProgetto.Text = InfoProgetto
            txtVersione.Text = InfoVersione
            txtAutore.Text = InfoAutore
            txtNote.Text = InfoNote
        Else
            txtAzienda.Text = HTML_Righe(Id_TabHtml * 6 + 0)
            txtStabilimento.Text = HTML_Righe(Id_TabHtml * 6 + 1)
            txtProgetto.Text = HTML_Righe(Id_TabHtml * 6 + 2)
            txtVersione.Text = HTML_Righe(Id_TabHtml * 6 + 3)
            txtAutore.Text = HTML_Righe(Id_TabHtml * 6 + 4)
            txtNote.Text = HTML_Righe(Id_TabHtml * 6 + 5)
        End If
    End Sub

    ''' <summary>
    ''' In HTML mode the first four labels share one caption (ResourcesLang(63)) and differ only by
    ''' the numbers 1 to 4 appended to it.
    ''' </summary>
    Private Sub AggiornaTestiInfoProgetto()
        If HTML_Info(Id_TabHtml) = False Then
            Me.Text = ResourcesLang(18)
            lblAzienda.Text = ResourcesLang(347) & " : "
            lblStabilimento.Text = ResourcesLang(348) & " : "
            lblProgetto.Text = ResourcesLang(102) & " : "
            lblVersione.Text = ResourcesLang(108) & " : "
            lblAutore.Text = ResourcesLang(349) & " : "
            lblNote.Text = ResourcesLang(350) & " : "
        Else
            Me.Text = ResourcesLang(1285)
            lblAzienda.Text = ResourcesLang(63) & " 1 : "
            lblStabilimento.Text = ResourcesLang(63) & " 2 : "
            lblProgetto.Text = ResourcesLang(63) & " 3 : "
            lblVersione.Text = ResourcesLang(63) & " 4 : "
            lblAutore.Text = ResourcesLang(1284) & " : "
            lblNote.Text = ResourcesLang(350) & " : "
        End If

        btnAnnulla.Text = ResourcesLang(10)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
