' Lets the user pick which parts of a project to print (info, pages, alarms, variables, macros,
' options, PLC networks and languages), then drives preview, page setup and printing through one
' shared PrintDocument. On load it saves the current page, alarm, language and view, and the exit
' button writes them back. Load also fills the from/to combos with index numbers for the pages,
' alarms and networks of the current display type. Preview and print both reset the print phase
' and page counter before the document renders. Rendering itself goes through
' PrintDocument_PrintPage, which the constructor attaches.
Option Compare Text

Public Class frmPrint

    Private Const LINEA_DIVISORIA As String = "------------------------------------------------------------"

    Private Const START_VAL_INFO As Integer = 32
    Private Const START_VAL_VARS As Integer = 12

    '   indici
    Private i, j, l, k, m As Integer
    Private SaveI, SaveJ, SaveL, SaveK, SaveM As Integer

    '   gestione stampa
    Private FaseStampa, CntPage As Integer

    ''' <summary>
    ''' Snapshot of the global selections, taken in frmPrint_Load and written back by btnEsci_Click
    ''' just before the form closes.
    ''' </summary>
    Private RestoreIdPag, RestoreIdAlr, RestoreLingua, RestoreSelView As Integer

    '***** Misure testo
    Private DimensioniTesto As SizeF

    ' Parametri caratteri stampati
    Private Characters_Fitted, Line_Filled As Integer
    Private AreaDisponibile As RectangleF
    Private y As Integer
    Private CustomFormat As StringFormat
    '*************************************

    Public Sub New()
        InitializeComponent()
        ' Every preview and every print renders through this handler, attached once for each form
        ' instance to the shared PrintDocument.
        AddHandler PrintDocument.PrintPage, AddressOf PrintDocument_PrintPage
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click

        '   ripristino la lingua e la pagina corrente
        IdPag = RestoreIdPag
        IdAlr = RestoreIdAlr
        SelLang = RestoreLingua
        ' Runs only after IdPag, IdAlr and SelLang already hold their restored values.
        PagineAllarmiPLC(RestoreSelView)
        Me.Close()
    End Sub

    Private Sub frmPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F1 to F3 match the shortcuts shown in the button captions set by AggiornaTestiStampa.
        Select Case e.KeyCode

            Case Keys.F1
                ' The KeyEventArgs is passed on as the EventArgs; none of the three click handlers
                ' reads sender or e.
                btnAnteprima_Click(sender, e)
            Case Keys.F2
                btnPageSetup_Click(sender, e)
            Case Keys.F3
                btnStampa_Click(sender, e)

                '   apertura guida in linea
            Case Keys.F11
                Try
                    ' Opens the "Print.htm" topic of the application help file; any failure is
                    ' shown as a message box instead of being raised.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "Print.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End Try

        End Select
    End Sub

    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblAttendere.Visible = False
        'configurazione risorse a runtime
        Me.Icon = SceltaIconaForm()

        'Ripristino variabili di stato
        RestoreIdPag = IdPag
        RestoreIdAlr = IdAlr
        RestoreLingua = SelLang
        RestoreSelView = SelectView

        '   aggiorno i testi nella lingua
        AggiornaTestiStampa()

        '   svuoto tutte le combo
        cmbAPag.Items.Clear()
        cmbAAlr.Items.Clear()
        cmbANet.Items.Clear()
        cmbDaPag.Items.Clear()
        cmbDaAlr.Items.Clear()
        cmbDaNet.Items.Clear()
        clbLingue.Items.Clear()

        '   se il display è dichiarato come NONE le pagine non sono visualizzate nel task
        chkPagine.Checked = (Terminale.Display.ToUpper <> "NONE")
        chkPagine.Enabled = (Terminale.Display.ToUpper <> "NONE")

        '   inizializzo parametri accessori con check box
        picMacro.Visible = (VERSIONE_PROGRAMMA = 0)
        chkMacro.Visible = (VERSIONE_PROGRAMMA = 0)
        chkMacro.Checked = (VERSIONE_PROGRAMMA = 0)
        chkAllarmi.Visible = (VERSIONE_PROGRAMMA = 0)
        lblDaAlr.Visible = (VERSIONE_PROGRAMMA = 0)
        cmbDaAlr.Visible = (VERSIONE_PROGRAMMA = 0)
        lblAAlr.Visible = (VERSIONE_PROGRAMMA = 0)
        cmbAAlr.Visible = (VERSIONE_PROGRAMMA = 0)

        If VERSIONE_PROGRAMMA = 0 Then
            '   Aggiorno gli Allarmi
            chkAllarmi.Checked = (Terminale.Display.ToUpper <> "NONE")
            chkAllarmi.Enabled = (Terminale.Display.ToUpper <> "NONE")

            chkVarBitStr.Checked = (Terminale.Display.ToUpper <> "NONE")
            chkVarBitStr.Enabled = (Terminale.Display.ToUpper <> "NONE")
        Else
            ' In other versions, the alarm and bit-string options are forced off so they are left
            ' out of printing.
            chkAllarmi.Checked = False
            chkAllarmi.Enabled = False
            chkVarBitStr.Checked = False
            chkVarBitStr.Visible = False
            PictureBox2.Visible = False
        End If
        'VARIABILI SEMPRE VISUALIZZATE
        chkVariabili.Checked = (Terminale.Display.ToUpper <> "NONE")
        chkVariabili.Enabled = (Terminale.Display.ToUpper <> "NONE")
        chkVarStringa.Checked = (Terminale.Display.ToUpper <> "NONE")
        chkVarStringa.Enabled = (Terminale.Display.ToUpper <> "NONE")

        '   inizializzo parametri accessori con group box "Lingue da stampare"
        rbTutte.Checked = True
        rbTutte.Enabled = (Terminale.Display.ToUpper <> "NONE")
        rbLingueSelezionate.Enabled = (Terminale.Display.ToUpper <> "NONE")

        lblHelp1.Visible = (Terminale.Display.ToUpper <> "NONE")
        If Terminale.Display.ToUpper <> "NONE" Then
            Dim p_ini, p_fin, n_ini, n_fin, o_ini As Integer

            '   Aggiorno le pagine
            '   testo
            p_fin = If(Terminale.Display = "TEXT", PaginaText.Count, PaginaGraph.Count)
            ' Items are the index strings "0" to count-1, so a combo's SelectedIndex equals the
            ' page number: 3 pages give "0","1","2".
            For p_ini = 0 To p_fin - 1
                cmbDaPag.Items.Add(p_ini.ToString)
                cmbAPag.Items.Add(p_ini.ToString)
            Next

            '   Aggiorno gli Allarmi
            '   carico il numero di allarmi
            n_fin = If(Terminale.Display = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
            For n_ini = 0 To n_fin - 1
                cmbDaAlr.Items.Add(n_ini.ToString)
                cmbAAlr.Items.Add(n_ini.ToString)
            Next
            ' Needs at least one page: on an empty list, setting SelectedIndex to 0 would throw.
            ' The alarm combos are set only when at least one alarm exists.
            cmbDaPag.SelectedIndex = 0
            If n_fin > 0 Then cmbDaAlr.SelectedIndex = 0
            ' The default range covers every page: with 3 pages, from is 0 and to is 2.
            cmbAPag.SelectedIndex = p_fin - 1
            If n_fin > 0 Then cmbAAlr.SelectedIndex = n_fin - 1

            '   Aggiorno le lingue
            '   carico le lingue
            For o_ini = 0 To Lingue.Count - 1
                clbLingue.Items.Add(Lingue.Item(o_ini))
                clbLingue.SetItemChecked(o_ini, True)
            Next
        End If

        '   Aggiorno la stampa della Logica Ladder
        GroupBoxPlc.Visible = Terminale.Plc
        ' Network range combos and the function block option are shown only when the terminal has
        ' a PLC and is in programming mode.
        If Terminale.Plc Then
            lblDaNet.Visible = Terminale.Programmazione
            lblANet.Visible = Terminale.Programmazione
            cmbDaNet.Visible = Terminale.Programmazione
            cmbANet.Visible = Terminale.Programmazione
            chkFunctionBlock.Visible = Terminale.Programmazione

            If Terminale.Programmazione Then
                '   Aggiorno le network
                '   carico il numero di reti
                Dim net_ini As Integer
                For net_ini = 0 To Network.Count - 1
                    cmbDaNet.Items.Add(net_ini.ToString)
                    cmbANet.Items.Add(net_ini.ToString)
                Next
                ' Like the page combos, this needs at least one network so that index 0 exists.
                cmbDaNet.SelectedIndex = 0
                cmbANet.SelectedIndex = Network.Count - 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills every caption from ResourcesLang for the current language. In this class it is called
    ''' only from frmPrint_Load.
    ''' </summary>
    Private Sub AggiornaTestiStampa()

        lblTitolo.Text = ResourcesLang(469) & " : "

        Me.Text = ResourcesLang(4)
        GroupBoxPagine.Text = ResourcesLang(143)
        chkInfoProgetto.Text = ResourcesLang(18)
        chkPagine.Text = ResourcesLang(143)
        chkAllarmi.Text = ResourcesLang(144)
        chkVariabili.Text = ResourcesLang(470)
        chkVarStringa.Text = ResourcesLang(481)
        chkVarBitStr.Text = ResourcesLang(482)
        chkMacro.Text = ResourcesLang(298)
        chkOpzioniProgetto.Text = ResourcesLang(93)
        chkFunctionBlock.Text = ResourcesLang(1003)

        lblDaPag.Text = ResourcesLang(467) & " :"
        lblDaAlr.Text = ResourcesLang(467) & " :"
        lblDaNet.Text = ResourcesLang(467) & " :"
        lblAPag.Text = ResourcesLang(468) & " :"
        lblAAlr.Text = ResourcesLang(468) & " :"
        lblANet.Text = ResourcesLang(468) & " :"

        ' The programming mode chooses the icon and caption for the PLC group, and chkPlc copies
        ' that caption.
        If Terminale.Programmazione Then
            chkPlc.Values.Image = My.Forms.MDIMain.ImageListIcone16x16.Images(5)
            GroupBoxPlc.Text = ResourcesLang(104)
        Else
            chkPlc.Values.Image = My.Forms.MDIMain.ImageListIcone16x16.Images(3)
            GroupBoxPlc.Text = ResourcesLang(70)
        End If
        chkPlc.Text = GroupBoxPlc.Text
        chkSimbolico.Text = ResourcesLang(273)

        btnAnteprima.Text = ResourcesLang(472) & " [F1]"
        btnPageSetup.Text = ResourcesLang(471) & " [F2]"
        btnStampa.Text = ResourcesLang(4) & " [F3]"

        btnEsci.Text = ResourcesLang(9) & " [ESC]"

        rbTutte.Text = ResourcesLang(635)
        rbLingueSelezionate.Text = ResourcesLang(636)
        GroupBoxLingue.Text = ResourcesLang(637)
        lblAttendere.Text = ResourcesLang(314)

        ' Shows the zoom as a percentage: an nZoom of 0.5 gives "[ 50 % ]".
        lblHelp1.Text = ResourcesLang(633) & " [ " & (100 * nZoom).ToString & " % ]"
        lblHelp2.Text = ResourcesLang(634)

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        '------------------------------------------------------------------------------
        ' Stage 1: Chooses printer
        '
        ' Chooses from list of installed printers
        ' User can also chose to print to file
        '------------------------------------------------------------------------------
        Try
            If PrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The document is attached only after the user confirms, so cancelling the dialog
                ' prints nothing.
                PrintDialog.Document = Me.PrintDocument
                If FileName = String.Empty Then
                    PrintDialog.Document.DocumentName = "Print File KERNEL"
                Else
                    ' For "C:\proj\Line1.ker", GetFileName gives "Line1.ker" and ToUpper gives
                    ' "LINE1.KER". The replace then yields "LINE1". ToUpper must come first
                    ' because String.Replace is case-sensitive.
                    PrintDialog.Document.DocumentName = System.IO.Path.GetFileName(FileName).ToUpper.Replace(".KER", String.Empty)
                End If

                '   inizio stampa
                FaseStampa = 0
                CntPage = 1

                '   Stampa
                PrintDialog.Document.Print()
                MessageBox.Show(ResourcesLang(473), ResourcesLang(4), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

    End Sub

    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        Try
            PageSetupDialog.PageSettings = New System.Drawing.Printing.PageSettings()
            PageSetupDialog.PrinterSettings = New System.Drawing.Printing.PrinterSettings
            PageSetupDialog.Document = Me.PrintDocument
            PageSetupDialog.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub btnAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnteprima.Click

        '   preview di stampa
        Try
            '   inizio stampa
            FaseStampa = 0
            CntPage = 1

            PrintPreviewDialog.Document = Me.PrintDocument
            PrintPreviewDialog.ShowIcon = False
            PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 400)
            PrintPreviewDialog.DesktopLocation = New Point(10, 10)
            ' Mono's PrintPreviewDialog leaves its preview controller on the document, so a later Print would
            ' only preview again: the document's own controller is put back.
            Dim Controller As Printing.PrintController = Me.PrintDocument.PrintController
            PrintPreviewDialog.ShowDialog()
            Me.PrintDocument.PrintController = Controller
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

    End Sub

    Private Sub rbTutte_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTutte.CheckedChanged

        Dim i As Integer
        ' The checklist can be edited only in selected-languages mode. This handler alone covers
        ' both radio buttons, since every change clears one and checks the other.
        clbLingue.Enabled = rbLingueSelezionate.Checked
        If rbTutte.Checked Then
            ' An empty list means no languages were loaded (display NONE, or still inside
            ' frmPrint_Load), and SetItemChecked would fail on it.
            If clbLingue.Items.Count = 0 Then
                Exit Sub
            End If
            ' Relies on clbLingue holding one item for each entry in Lingue, as frmPrint_Load
            ' fills it.
            For i = 0 To Lingue.Count - 1
                clbLingue.SetItemChecked(i, True)
            Next
        End If
    End Sub

    Private Sub chkPagine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPagine.CheckedChanged
        '   aggiorno checklist display
        If VERSIONE_PROGRAMMA <> 1 Then
            chkMacro.Checked = chkPagine.Checked
            chkMacro.Enabled = chkPagine.Checked
        End If
        cmbDaPag.Enabled = chkPagine.Checked
        cmbAPag.Enabled = chkPagine.Checked

    End Sub

    Private Sub chkAllarmi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllarmi.CheckedChanged
        '   aggiorno checklist display
        cmbDaAlr.Enabled = chkAllarmi.Checked
        cmbAAlr.Enabled = chkAllarmi.Checked

    End Sub


    Private Sub chkVariabili_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVariabili.CheckedChanged
        ' String and bit-string variables are sub-options of variables and are locked while
        ' variables are off.
        chkVarStringa.Enabled = chkVariabili.Checked
        chkVarBitStr.Enabled = chkVariabili.Checked

    End Sub

    Private Sub chkPlc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPlc.CheckedChanged
        ' Without programming mode the network combos are hidden and empty, so there is nothing to
        ' enable.
        If Terminale.Programmazione = False Then Exit Sub
        '   aggiorno checklist display
        cmbDaNet.Enabled = chkPlc.Checked
        cmbANet.Enabled = chkPlc.Checked
    End Sub

End Class
