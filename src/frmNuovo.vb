Option Compare Text

Public Class frmNuovo

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public TerminalePLC As New Dictionary(Of String, Boolean) ' associa ai nomi dei terminali se possono avere PLC o meno
    Public TerminaleARM As New Dictionary(Of String, Boolean) ' associa ai nomi dei terminali se sono caratterizzati dalla necessita del jump ad indirizzo su SW
    Public TerminaleGraphic As New Dictionary(Of String, Byte) ' associa ai nomi dei terminali quanti display possono avere
    Public TerminaleColor As New Dictionary(Of String, String) ' associa ai nomi dei terminali se hanno implementato un display o 2, o a colori o meno


    ''' <summary>
    ''' Callers tell OK from cancel by FlgOK, since this button sets no DialogResult and the form
    ''' just closes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        FlgOK = True ' uso questa variabile per allineare il comportamento del programma con quello senza l'uso di una form di scelta proprieta' del terminale

        '_____________INIZIALIZZAZIONE COMPONENTI__________________

        MDIMain.InizializzazioneStrutture()
        ' Pulizia Strutture
        MDIMain.PuliziaStrutture()

        ' Terminale is read right after this call, so it must stay after the structure reset and
        ' before the serial loop.
        CercaTerminali(True, cmbTerminali.Text)

        Dim c As Integer
        ' Only ports named COM_0 to COM_5 in Terminale.Seriali get defaults; other ports keep
        ' their values.
        For c = 0 To 5 ' DOMINIO SERIALI Da 0 A 5

            'COM_2 es. nella console del KS
            If Terminale.Seriali.Contains("COM_" & c.ToString) Then
                ' On port 1 with option 17, 115200 is forced whatever CanOpen says.
                If c = 1 And Terminale.Opzioni(17) Then 'contatore card precalcolato su card 5
                    Terminale.SerialiSet(c).Protocollo = "SLAVE"
                    Terminale.SerialiSet(c).Baud = "115200"
                Else
                    Terminale.SerialiSet(c).Protocollo = "SLAVE"
                    ' CanOpen is read here before the option 13 block may reassign it, so moving
                    ' this loop lower changes the baud.
                    Terminale.SerialiSet(c).Baud = If(Terminale.CanOpen, "115200", "19200")
                End If
            End If
        Next c

        ' Under Option Compare Text this match ignores case.
        If Terminale.Nome = "KS_438" Then Terminale.DisplayRemoto = True

        ' True means terminal mode; the option 13 block below depends on it being set first.
        Terminale.ModePLCTerm = rbModeTERM.Checked

        If Terminale.Opzioni(13) Then 'terminali con globalConfiguration FILE: ELT/CTT 
            ' se in modo PLC (ModeTermPLC = True = 0) la pag 0 viene usata come Menu di default e se contiene il PLC viene avviato l'editor di PLC
            Terminale.Plc = If(Terminale.ModePLCTerm = False AndAlso SavePLC = True, True, False) ' se non hanno attivo il modo PLC le opzioni PLC e SAVECAN non vengono abilitate
            Terminale.CanOpen = If(Terminale.ModePLCTerm = False AndAlso SaveCAN = True, True, False) ' se non hanno attivo il modo PLC le opzioni PLC e SAVECAN non vengono abilitate
        End If

        ' Plc may have just been reassigned above, so this must follow that block.
        Terminale.MainCom = If(Terminale.Plc = True, "INTERNAL", CercaPrimaComDisponibile()) ' la COM_1 di default va su CAN se il terminale lo prevede

        If VERSIONE_PROGRAMMA = 1 Then '2.0 PLC LP5
            Terminale.SerialiSet(0).PlcArea = "0"
            Terminale.SerialiSet(1).PlcArea = "1024"
            Terminale.SerialiSet(2).PlcArea = "0"
        End If

        Close()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        FlgOK = False
        Close()

    End Sub

    Private Sub Nuovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CARICA ICONA DELLA FORM IN FUNZIONE DELLA SCELTA
        Icon = SceltaIconaForm()

        Text = ResourcesLang(113) 'NUOVO

        '_______________CARICAMENTO CAPTION DI RISORSE________________

        lblMode.Text = ResourcesLang(1111) & " :"
        rbModeTERM.Text = ResourcesLang(1112)

        lblDisplayMono.Text = ResourcesLang(1146)
        btnAnnulla.Text = ResourcesLang(10) 'Annulla

        CercaTerminali(False, cmbTerminali.Text)


        rbModeTERM.Checked = False
        rbModePLC.Checked = True

        If Terminale IsNot Nothing Then cmbTerminali.SelectedItem = Terminale.Nome

        ' Falls back to the first model when the previous one is not listed; this needs at least
        ' one item.
        If cmbTerminali.SelectedIndex < 0 Then cmbTerminali.SelectedIndex = 0
        cmbTerminali.Focus()

    End Sub

    Private Sub cmbTerminali_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTerminali.SelectedIndexChanged


        Try
            If PictureBoxTerminale.Image IsNot Nothing Then
                Dim vecchiaImmagine As Image = PictureBoxTerminale.Image
                PictureBoxTerminale.Image = Nothing
                vecchiaImmagine.Dispose()
            End If

            'carica immagine del terminale
            If IO.File.Exists(WorkDirectory & "\Resources\Img_Term\" & cmbTerminali.Text & ".jpg") Then
                PictureBoxTerminale.Image = Image.FromFile(WorkDirectory & "\Resources\Img_Term\" & cmbTerminali.Text & ".jpg")
            ElseIf IO.File.Exists(WorkDirectory & "\Resources\Img_Term\" & cmbTerminali.Text & ".png") Then
                PictureBoxTerminale.Image = Image.FromFile(WorkDirectory & "\Resources\Img_Term\" & cmbTerminali.Text & ".png")

            ElseIf cmbTerminali.Text.StartsWith("DMX_30") Then
                PictureBoxTerminale.Image = Image.FromFile(WorkDirectory & "\Resources\Img_Term\" & "DMX_30.jpg")
            ElseIf cmbTerminali.Text.StartsWith("DP_232") Then
                PictureBoxTerminale.Image = Image.FromFile(WorkDirectory & "\Resources\Img_Term\" & "DP_232.jpg")
            ElseIf cmbTerminali.Text.StartsWith("DP_364") Then
                PictureBoxTerminale.Image = Image.FromFile(WorkDirectory & "\Resources\Img_Term\" & "DP_364.jpg")
            Else
                MessageBox.Show(ResourcesLang(109) & cmbTerminali.Text & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                PictureBoxTerminale.Image = Nothing
            End If

            If VERSIONE_PROGRAMMA = 1 Then
                cmbProgrammazione.Visible = False
            Else
                ' Indexing throws if the model has no entry, and the Catch below then shows the
                ' message and clears the picture.
                cmbProgrammazione.Visible = TerminalePLC(cmbTerminali.Text) ' solo i 5.0 possono avere anche il PLC
            End If

            PanelModeARM.Visible = TerminaleARM(cmbTerminali.Text)

            lblDisplayColor.Visible = False
            lblDisplayMono.Visible = False
            If TerminaleGraphic(cmbTerminali.Text) > 0 Then
                ' Only "No,0" means mono and only "Yes,256" the 256 caption; any other value gets
                ' the 65536 caption.
                If TerminaleColor(cmbTerminali.Text) = "No,0" Then
                    lblDisplayColor.Visible = False
                    lblDisplayMono.Visible = True
                Else
                    lblDisplayColor.Visible = True
                    lblDisplayMono.Visible = False
                    If TerminaleColor(cmbTerminali.Text) = "Yes,256" Then
                        lblDisplayColor.Text = ResourcesLang(1145) '"Display a COLORI 256"
                    Else
                        lblDisplayColor.Text = ResourcesLang(1184) '"Display a COLORI 65536"
                    End If
                End If
            End If

            ' KS_552 models are locked to terminal mode.
            If cmbTerminali.Text.StartsWith("KS_552") Then
                rbModeTERM.Checked = True
                rbModePLC.Checked = False
                rbModePLC.Enabled = False
            Else
                rbModeTERM.Checked = False
                rbModePLC.Checked = True
                rbModePLC.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show((ex.Message) & "! " & ResourcesLang(111), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            PictureBoxTerminale.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' This also runs when the selection handler flips the buttons, so it can override the
    ''' visibility set there from TerminalePLC.
    ''' </summary>
    Private Sub CambioModalita(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbModeTERM.CheckedChanged
        cmbProgrammazione.Visible = rbModePLC.Checked
    End Sub
End Class
