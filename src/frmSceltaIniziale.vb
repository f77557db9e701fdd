' Startup chooser form that lets the user create a project, open one, reopen a recent file or
' exit, and switch the interface language. The N, A and E keys reuse the button handlers. After
' the shared project routines return, the form closes only if FlgOK is true; otherwise it stays
' open for another choice. A language pick is saved to settings and copied into the main MDI
' form's language menu, so both windows show the same selection.
Option Compare Text

Public Class frmSceltaIniziale

#Region " Controllo SceltaIniziale Butoni Principali "
    ''' <summary>
    ''' The tray icon is disposed before End, which ends the process at once without the usual form
    ''' closing events.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        MDIMain.SpegniDebugger(False)
        MDIMain.NotifyIcon.Dispose()
        End
    End Sub

    Private Sub btnApri_Click(sender As Object, e As EventArgs) Handles btnApri.Click
        ApriProgettoEsistente(String.Empty, False)
        If FlgOK Then Me.Close()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        NuovoProgetto()
        If FlgOK Then Me.Close()
    End Sub

    ''' <summary>
    ''' The button handlers ignore sender and e, so passing the key arguments through is harmless.
    ''' </summary>
    Private Sub frmSceltaIniziale_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.N
                btnNuovo_Click(sender, e)
            Case Keys.A
                btnApri_Click(sender, e)
            Case Keys.E
                btnEsci_Click(sender, e)
        End Select
    End Sub

    Private Sub frmSceltaIniziale_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()

        'Setta Selezione MenuItem Lingua
        tsmItaliano.Checked = My.Settings.LinguaPC = 0
        tsmInglese.Checked = My.Settings.LinguaPC = 1
        tsmPolacco.Checked = My.Settings.LinguaPC = 2
        tsmTedesco.Checked = My.Settings.LinguaPC = 3

        AggiornaTestiSceltaIniziale()
        AggiornaRecenti()
    End Sub

    Private Sub ApriFileRecente(sender As Object, e As EventArgs) Handles _
                                                       tsmRecente1.Click,
                                                       tsmRecente2.Click,
                                                       tsmRecente3.Click,
                                                       tsmRecente4.Click
        ' The cast holds because only the four recent-file items are wired here. Their Text is the
        ' stored path, or "-" for an empty slot.
        Dim tsmDatoAttivato As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ApriFileRecenteSelezionato(tsmDatoAttivato.Text)
    End Sub

    Private Sub ApriFileRecenteSelezionato(ByVal NomeFileRecente As String)
        ' A "-" slot or a moved file fails this check and only shows the warning. The recent list
        ' itself is left unchanged.
        If Not System.IO.File.Exists(NomeFileRecente) Then
            MessageBox.Show(ResourcesLang(483), ResourcesLang(1), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ApriProgettoEsistente(NomeFileRecente, False)
            If FlgOK Then Me.Close()
        End If
    End Sub

    Public Sub AggiornaRecenti()
        ' An empty setting is shown as "-" so the menu item never has blank text.
        tsmRecente1.Text = If(My.Settings.Recente_1 = String.Empty, "-", My.Settings.Recente_1)
        tsmRecente2.Text = If(My.Settings.Recente_2 = String.Empty, "-", My.Settings.Recente_2)
        tsmRecente3.Text = If(My.Settings.Recente_3 = String.Empty, "-", My.Settings.Recente_3)
        tsmRecente4.Text = If(My.Settings.Recente_4 = String.Empty, "-", My.Settings.Recente_4)
    End Sub

    ''' <summary> Aggiorna Lingua Gui </summary>
    Private Sub AggiornaTestiSceltaIniziale()
        Me.Text = My.Application.Info.Title
        FileRecentiToolStripMenuItem.Text = ResourcesLang(600)
        lblTitolo.Text = ResourcesLang(203) & " :"
        btnNuovo.Text = ResourcesLang(113) & " [ N ]"
        btnApri.Text = ResourcesLang(201) & " [ A ]"
        btnEsci.Text = ResourcesLang(9) & " [ E ]"
    End Sub

    Private Sub CambioLingua_Click(sender As Object, e As EventArgs) Handles _
                                                        tsmItaliano.Click,
                                                        tsmInglese.Click,
                                                        tsmPolacco.Click,
                                                        tsmTedesco.Click
        ' Each item's Tag must convert to the number that matches its position in the Load checks,
        ' for example 2 for tsmPolacco.
        Dim tsmDatoAttivato As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        tsmItaliano.Checked = False
        tsmInglese.Checked = False
        tsmPolacco.Checked = False
        tsmTedesco.Checked = False
        tsmDatoAttivato.Checked = True
        My.Settings.LinguaPC = Convert.ToInt32(tsmDatoAttivato.Tag)
        ' Saving here makes the choice persist even if the user exits with End right after.
        My.Settings.Save()
        AggiornaLingua(False)
        AggiornaTestiSceltaIniziale()
        ' The MDIMain menu is updated as well, so it matches the choice made on this form.
        MDIMain.tsmItaliano.Checked = My.Settings.LinguaPC = 0
        MDIMain.tsmInglese.Checked = My.Settings.LinguaPC = 1
        MDIMain.tsmPolacco.Checked = My.Settings.LinguaPC = 2
        MDIMain.tsmTedesco.Checked = My.Settings.LinguaPC = 3
    End Sub
#End Region
End Class
