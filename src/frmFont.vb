''' <summary>
''' Lets the user enable or disable the extra fonts in the shared ElencoFont list. Each entry is a
''' font name followed by "*V" (enabled) or "*F" (disabled), and the first three entries are fixed.
''' AggiornaElencoFont fills the list from the font folder with every extra font disabled.
''' frmFont_Load shows the entries from the fourth on as check boxes, so box i maps to list entry i
''' + 3. On OK, each unchecked box is tested against the objects in PaginaGraph and AllarmeGraph,
''' and the list is rewritten only if none of them still uses that font.
''' </summary>
Public Class frmFont
    ''' <summary>
    ''' Warning text built by ControllaUsoFontDisabilitato and shown by btnOK_Click when a disabled
    ''' font is still in use.
    ''' </summary>
    Private MsgUsoFont As String

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Integer

        'Controllo vedo se ci sono stampe stampe portali con font disabilitati
        For i = 0 To CheckedListBoxFont.Items.Count - 1
            If CheckedListBoxFont.CheckedIndices.Contains(i) = False Then
                ' The first disabled font still in use stops the save: the form stays open and
                ' ElencoFont is left unchanged.
                If ControllaUsoFontDisabilitato(i) = True Then
                    MessageBox.Show(MsgUsoFont, ResourcesLang(1201), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
        Next

        'Aggiorno elenco font
        ElencoFont.Clear()
        ElencoFont.Add("Standard*V")
        ElencoFont.Add("Arial - H 32*V")
        ElencoFont.Add("Arial Bold - H 32*V")
        For i = 0 To CheckedListBoxFont.Items.Count - 1
            If CheckedListBoxFont.CheckedIndices.Contains(i) = True Then
                ElencoFont.Add(CheckedListBoxFont.Items.Item(i).ToString & "*V")
            Else
                ElencoFont.Add(CheckedListBoxFont.Items.Item(i).ToString & "*F")
            End If
        Next

        'Esco
        Me.Close()
    End Sub
    Private Function ControllaUsoFontDisabilitato(ByVal IdFont As Integer) As Boolean
        Dim i As Integer
        Dim y, z, x, g, trovato As Integer

        ' Reset on each call, so the message names only the first place where this font is used,
        ' as a page index and an object index.
        MsgUsoFont = ResourcesLang(1200) & " : " & vbCrLf
        'Controlla la pagina principale
        For i = 0 To PaginaGraph.Count - 1
            For y = 0 To PaginaGraph(i).Oggetto.Count - 1
                With PaginaGraph(i).Oggetto(y)
                    ' Object types 2, 11 and 20 carry their own FontText; a type 17 object holds
                    ' its fonts in nested key texts, which are searched below.
                    If (.Tipo = 2 OrElse .Tipo = 11 OrElse .Tipo = 20) AndAlso .FontText = IdFont Then
                        trovato = 1
                    Else
                        trovato = 0
                    End If

                    If trovato = 1 Then
                        MsgUsoFont = MsgUsoFont & ResourcesLang(15) & " = " & i.ToString & vbCrLf & ResourcesLang(562) & " = " & y.ToString

                        Return True
                    End If

                    ' The search goes through every text of every key, and the first match ends
                    ' it.
                    If .Tipo = 17 Then
                        For z = 0 To .KeyTouch.Count - 1
                            For x = 0 To .KeyTouch(z).TextTouch.Count - 1
                                For g = 0 To .KeyTouch(z).TextTouch(x).Testo.Count - 1
                                    If .KeyTouch(z).TextTouch(x).Testo(g).FontText = IdFont Then
                                        MsgUsoFont = MsgUsoFont & ResourcesLang(15) & " = " & i.ToString & vbCrLf & ResourcesLang(562) & " = " & y.ToString

                                        Return True
                                    End If
                                Next
                            Next
                        Next
                    End If
                End With
            Next

        Next

        'Controllo pagine allarme
        For i = 0 To AllarmeGraph.Count - 1
            For y = 0 To AllarmeGraph(i).Oggetto.Count - 1
                With AllarmeGraph(i).Oggetto(y)
                    ' Alarm pages only test type 2 objects.
                    If .Tipo = 2 AndAlso .FontText = IdFont Then

                        MsgUsoFont = MsgUsoFont & ResourcesLang(16) & " = " & i.ToString & vbCrLf & ResourcesLang(562) & " = " & y.ToString

                        Return True
                    End If
                End With
            Next
        Next

        ' Reached only when no page or alarm object refers to this font index.
        Return False
    End Function

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub frmFont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        'Carica il testo della form nella lingua in uso
        Me.Icon = SceltaIconaForm()
        AggiornaTestiFont()

        'Carica la lista
        CheckedListBoxFont.Items.Clear()
        ' Starts at 3 to skip the fixed fonts, which cannot be turned off here.
        For i = 3 To ElencoFont.Count - 1
            ' Drops the two-character state suffix, so "Verdana*F" shows as "Verdana".
            CheckedListBoxFont.Items.Add(ElencoFont(i).Substring(0, ElencoFont(i).Length - 2))
            If ElencoFont(i).EndsWith("*V") Then
                CheckedListBoxFont.SetItemChecked(i - 3, True)
            End If
        Next
    End Sub
    Private Sub AggiornaTestiFont()
        Me.Text = ResourcesLang(1199)
        lblTitolo.Text = ResourcesLang(1199)

        btnAnnulla.Text = ResourcesLang(10)
        btnOK.Text = ResourcesLang(238)

    End Sub

    Public Sub AggiornaElencoFont()
        Dim drinfo As System.IO.DirectoryInfo
        Dim file As System.IO.FileInfo
        Dim filen As System.IO.FileInfo()

        'Carico file da elenco cartella font
        drinfo = New System.IO.DirectoryInfo(WorkDirectory & "\Font\")
        filen = drinfo.GetFiles("*.txt")
        ElencoFont.Clear()
        ElencoFont.Add("Standard*V")
        ElencoFont.Add("Arial - H 32*V")
        ElencoFont.Add("Arial Bold - H 32*V")
        For Each file In filen
            ' Files starting with 001 or 002 are skipped; per the comment below, these fonts are
            ' loaded at startup.
            If file.Name.StartsWith("001") OrElse file.Name.StartsWith("002") Then
                'Font caricati all'avvio
                Continue For
            Else
                ' Strips the three-character prefix and the four-character ".txt" extension:
                ' "005Courier.txt" (14 characters) gives Substring(3, 7) = "Courier", stored as
                ' "Courier*F".
                ElencoFont.Add(file.Name.Substring(3, file.Name.Length - 7) & "*F")
            End If
        Next
    End Sub

End Class
