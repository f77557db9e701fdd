' Edits the PID channel settings held in the shared CanaliPID list through a working copy. On load
' the form copies every channel into SaveCanaliPID, shows one enable box and one selector button
' per channel, and displays the first channel. CaricaCanalePID redraws the detail panel whenever
' the selected channel changes. Each edit handler writes only into the working copy, either to the
' channel named by the control's Tag or to the channel currently selected. OK copies the working
' copy back into CanaliPID and refreshes the main program; Annulla closes without copying, so all
' edits are dropped.
Option Compare Text
Option Explicit On
Option Strict On

Imports ComponentFactory.Krypton.Toolkit

Public Class frmRegolatorePID

    ''' <summary>
    ''' Working copy of CanaliPID, one entry per channel in the same order; it is filled on Load and
    ''' read back by the OK button, so it must exist before any handler below runs.
    ''' </summary>
    Public SaveCanaliPID As List(Of StrutturaCanalePID)

    '----------------------------------------------------------------------
    ' OK Button
    '----------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnOK.Click
        Dim i As Integer
        Dim j As Integer

        ' Sovrascrive i dati originali con quelli presenti nella variabile di salvataggio
        For i = 0 To CanaliPID.Count - 1
            ' Copies field by field, index for index, so SaveCanaliPID must hold at least
            ' CanaliPID.Count entries, as built on Load.
            With CanaliPID(i)
                .EnaChPid = SaveCanaliPID(i).EnaChPid
                .RegTemp = SaveCanaliPID(i).RegTemp
                .EnaActDAC = SaveCanaliPID(i).EnaActDAC

                ' Field holds nine parameters, indices 0 to 8, in the same order as the lblReal
                ' labels used by Modifica_Click.
                For j = 0 To 8
                    .Field(j) = SaveCanaliPID(i).Field(j)
                Next
            End With
        Next

        ' Visualizza i dati sull'interfaccia del programma e abilita tutti i dati
        ' presenti nella pagina (almeno un canale abilitato per ogni GFO).
        AggiornaRisorseAttive()

        ' Chiude la finestra
        Me.Close()

    End Sub

    '----------------------------------------------------------------------
    ' Annulla Button
    '----------------------------------------------------------------------
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnAnnulla.Click
        ' Closing without copying leaves CanaliPID untouched, so every change made in
        ' SaveCanaliPID is lost.
        Me.Close()
    End Sub

    '----------------------------------------------------------------------
    ' Inizializza Form
    '----------------------------------------------------------------------
    Private Sub frmRegolatorePID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Dim i As Integer

        Me.Icon = SceltaIconaForm()

        ' Aggiorna il linguaggio
        AggiornaTestiRegolatorePID()

        ' Creazione variabile di salvataggio della struttura
        SaveCanaliPID = New List(Of StrutturaCanalePID)
        SaveCanaliPID.Clear()

        ' Nasconde tutti i controlli
        Dim ChkEnaCanalePID() As KryptonCheckBox = {chkAttiva_Ch0, chkAttiva_Ch1, chkAttiva_Ch2, _
            chkAttiva_Ch3, chkAttiva_Ch4, chkAttiva_Ch5, chkAttiva_Ch6, chkAttiva_Ch7}
        Dim ChkCanalePID() As KryptonCheckButton = {chkPID_Ch0, chkPID_Ch1, chkPID_Ch2, _
            chkPID_Ch3, chkPID_Ch4, chkPID_Ch5, chkPID_Ch6, chkPID_Ch7}

        ' All eight controls start hidden; only those with a matching channel are shown below, so
        ' CanaliPID may hold at most eight channels or the arrays overflow.
        For i = 0 To 7
            ChkEnaCanalePID(i).Visible = False
            ChkCanalePID(i).Visible = False
        Next

        ' Crea la variabile di salvataggio replicando la struttura originale
        For i = 0 To CanaliPID.Count - 1
            ' The entry is added and filled before its check box is set, because setting Checked
            ' can raise Attiva_CheckedChanged, which writes into SaveCanaliPID at the box's Tag.
            SaveCanaliPID.Add(New StrutturaCanalePID)

            With SaveCanaliPID(i)
                .EnaChPid = CanaliPID(i).EnaChPid
                .RegTemp = CanaliPID(i).RegTemp
                .EnaActDAC = CanaliPID(i).EnaActDAC

                For j As Integer = 0 To 8
                    .Field(j) = CanaliPID(i).Field(j)
                Next

                ChkEnaCanalePID(i).Checked = .EnaChPid
                ChkEnaCanalePID(i).Visible = True
                ChkCanalePID(i).Visible = True

            End With

        Next

        ' Impostazioni Canali PID
        chkPID_Ch0.Checked = True
        ' Loads the panel for the selected button; its Tag must be an integer index into
        ' SaveCanaliPID.
        CaricaCanalePID(CInt(CheckSetCanali.CheckedButton.Tag))

    End Sub

    '----------------------------------------------------------------------
    ' Aggiorna i testi dell'interfaccia utente
    '----------------------------------------------------------------------
    Private Sub AggiornaTestiRegolatorePID()

        Me.Text = ResourcesLang(1066)                   ' Impostazioni Canali PID

        btnAnnulla.Text = ResourcesLang(10)             ' Annulla

        Dim ChkEnaCanalePID() As KryptonCheckBox = {chkAttiva_Ch0, chkAttiva_Ch1, chkAttiva_Ch2, _
            chkAttiva_Ch3, chkAttiva_Ch4, chkAttiva_Ch5, chkAttiva_Ch6, chkAttiva_Ch7}

        Dim ChkCanalePID() As KryptonCheckButton = {chkPID_Ch0, chkPID_Ch1, chkPID_Ch2, _
            chkPID_Ch3, chkPID_Ch4, chkPID_Ch5, chkPID_Ch6, chkPID_Ch7}

        Dim btnModifiche() As KryptonButton = {btnModificaAttuazioneDAC, btnModificaBanda, _
            btnModificaDerivativo, btnModificaInput, btnModificaIntegrale, btnModificaSetPoint, _
            btnModificaSoglia, btnModificaTA, btnModificaTC}

        For i As Integer = 0 To 7
            ' Eight buttons are labelled inside the loop and the ninth after it, since
            ' btnModifiche has nine entries while the channel arrays have eight.
            ChkEnaCanalePID(i).Text = ResourcesLang(1068) & " " & i.ToString   ' Canale
            ChkCanalePID(i).Text = ResourcesLang(1069) & " " & i.ToString       ' Impostazioni Canale
            btnModifiche(i).Text = ResourcesLang(100)
        Next
        btnModifiche(8).Text = ResourcesLang(100)   ' Modifica

        lblTC.Text = ResourcesLang(152) & " :"          ' Tempo di Ciclo
        lblBanda.Text = ResourcesLang(1072) & " :"      ' Banda di Regolazione
        lblIntegrale.Text = ResourcesLang(1073) & " :"  ' Termine Integrale
        lblDerivativo.Text = ResourcesLang(1074) & " :" ' Termine Derivativo 

        ' On an ARM microprocessor the threshold parameter gets a different caption, and the
        ' tooltips below switch in the same way.
        If Terminale.Microprocessore.Contains("ARM") Then   ' Banda Morta
            lblSoglia.Text = ResourcesLang(1454) & " :"
        Else
            lblSoglia.Text = ResourcesLang(1075) & " :"
        End If

        GroupBoxAttuazioneDAC.Text = ResourcesLang(1076)    ' Attuazione DAC
        lblAttuazioneDAC.Text = ResourcesLang(1076) & " :"  ' Attuazione DAC
        lblTA.Text = ResourcesLang(1078) & " :"             ' Tempo di Attuazione

        ' Toolt
        ToolTipHelp.SetToolTip(chkRegTemp, ResourcesLang(1088))

        ToolTipHelp.SetToolTip(lblInput, ResourcesLang(1079))
        ToolTipHelp.SetToolTip(lblDataInput, ResourcesLang(1079))

        ToolTipHelp.SetToolTip(lblSetPoint, ResourcesLang(1080))
        ToolTipHelp.SetToolTip(lblDataSetPoint, ResourcesLang(1080))

        ToolTipHelp.SetToolTip(lblTC, ResourcesLang(1081))
        ToolTipHelp.SetToolTip(lblDataTC, ResourcesLang(1081))

        ToolTipHelp.SetToolTip(lblBanda, ResourcesLang(1082))
        ToolTipHelp.SetToolTip(lblDataBanda, ResourcesLang(1082))

        ToolTipHelp.SetToolTip(lblIntegrale, ResourcesLang(1083))
        ToolTipHelp.SetToolTip(lblDataIntegrale, ResourcesLang(1083))

        ToolTipHelp.SetToolTip(lblDerivativo, ResourcesLang(1084))
        ToolTipHelp.SetToolTip(lblDataDerivativo, ResourcesLang(1084))

        If Terminale.Microprocessore.Contains("ARM") Then
            ToolTipHelp.SetToolTip(lblSoglia, ResourcesLang(1455))
            ToolTipHelp.SetToolTip(lblDataSoglia, ResourcesLang(1455))
        Else
            ToolTipHelp.SetToolTip(lblSoglia, ResourcesLang(1085))
            ToolTipHelp.SetToolTip(lblDataSoglia, ResourcesLang(1085))
        End If

        ToolTipHelp.SetToolTip(chkEnaAttuazioneDAC, ResourcesLang(1086))
        ToolTipHelp.SetToolTip(lblAttuazioneDAC, ResourcesLang(1086))
        ToolTipHelp.SetToolTip(lblDataAttuazioneDAC, ResourcesLang(1086))

        ToolTipHelp.SetToolTip(lblTA, ResourcesLang(1087))
        ToolTipHelp.SetToolTip(lblDataTA, ResourcesLang(1087))
    End Sub

    '----------------------------------------------------------------------
    ' Caricamento dati dei canali PID
    '----------------------------------------------------------------------
    Private Sub CaricaCanalePID(ByVal IdChPid As Integer)
        ' Fills the detail panel for channel IdChPid from the working copy. Each parameter gets
        ' two labels: the lblData text comes from TrovaValIniDATA_PID(k, IdChPid) and the lblReal
        ' text from Field(k), for k from 0 to 8.
        Dim ptCanale As StrutturaCanalePID

        ' Controllo Generale
        If Not SaveCanaliPID Is Nothing AndAlso SaveCanaliPID.Count > 0 Then

            HeaderGroupCanale.ValuesPrimary.Heading = _
             ResourcesLang(1070) & " " & IdChPid.ToString

            ptCanale = SaveCanaliPID(IdChPid)

            ' Analisi Regolazione in base alla temperatura
            If Terminale.Nome = "DR_112R" OrElse Terminale.Nome = "DR_120R" Then
                chkRegTemp.Enabled = False
                chkRegTemp.Visible = False
                chkRegTemp.Checked = False
            Else
                chkRegTemp.Enabled = True
                chkRegTemp.Visible = True
                chkRegTemp.Checked = ptCanale.RegTemp
            End If

            chkRegTemp.Text = ResourcesLang(1071) & " : " & _
                TrovaValIniSYS_PID(1, IdChPid)                  ' Regolazione in base alla temperatura

            lblInfoSysEna.Text = ResourcesLang(710) & " : " & _
                TrovaValIniSYS_PID(0, IdChPid)                  ' Attiva

            ' Lettura Variabili EEPROM

            ' Input
            lblDataInput.Text = TrovaValIniDATA_PID(0, IdChPid)
            lblRealInput.Text = ptCanale.Field(0)

            ' Set Point
            lblDataSetPoint.Text = TrovaValIniDATA_PID(1, IdChPid)
            lblRealSetPoint.Text = ptCanale.Field(1)

            ' Tempo di Ciclo
            lblDataTC.Text = TrovaValIniDATA_PID(2, IdChPid)
            lblRealTC.Text = ptCanale.Field(2)

            ' Banda di Regolazione
            lblDataBanda.Text = TrovaValIniDATA_PID(3, IdChPid)
            lblRealBanda.Text = ptCanale.Field(3)

            ' Termine Integrale
            lblDataIntegrale.Text = TrovaValIniDATA_PID(4, IdChPid)
            lblRealIntegrale.Text = ptCanale.Field(4)

            ' Termine Derivativo
            lblDataDerivativo.Text = TrovaValIniDATA_PID(5, IdChPid)
            lblRealDerivativo.Text = ptCanale.Field(5)

            ' Soglia
            lblDataSoglia.Text = TrovaValIniDATA_PID(6, IdChPid)
            lblRealSoglia.Text = ptCanale.Field(6)

            ' Attivazione attuazione DAC
            chkEnaAttuazioneDAC.Text = ResourcesLang(1077) & " : " & _
                TrovaValIniSYS_PID(2, IdChPid)  ' Abilitazione attuazione DAC

            ' CanOpen terminals and ARM microprocessors hide DAC actuation and force the flag off,
            ' so the box below is shown unchecked and its group box is hidden.
            If Terminale.CanOpen Or Terminale.Microprocessore.Contains("ARM") Then
                chkEnaAttuazioneDAC.Visible = False
                ptCanale.EnaActDAC = False
            Else
                chkEnaAttuazioneDAC.Visible = True
            End If

            ' Setting Checked can raise chkEnaAttuazioneDAC_CheckedChanged, which stores the value
            ' for the selected channel; the next line sets the group box visibility directly as
            ' well.
            chkEnaAttuazioneDAC.Checked = ptCanale.EnaActDAC
            GroupBoxAttuazioneDAC.Visible = chkEnaAttuazioneDAC.Checked

            ' Attuazione DAC
            lblDataAttuazioneDAC.Text = TrovaValIniDATA_PID(7, IdChPid)
            lblRealAttuazioneDAC.Text = ptCanale.Field(7)

            ' Tempo di Attuazione
            lblDataTA.Text = TrovaValIniDATA_PID(8, IdChPid)
            lblRealTA.Text = ptCanale.Field(8)

            ' Releases only the local reference; the working copy keeps the entry.
            ptCanale = Nothing
        End If

    End Sub

    '----------------------------------------------------------------------
    ' Variazione del canale scelto
    '----------------------------------------------------------------------
    Private Sub CheckSetCanali_CheckedButtonChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckSetCanali.CheckedButtonChanged
        CaricaCanalePID(CInt(CheckSetCanali.CheckedButton.Tag))
    End Sub

    '----------------------------------------------------------------------
    ' Pulsanti per la modifica dei parametri
    '----------------------------------------------------------------------
    Private Sub Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnModificaInput.Click, btnModificaSetPoint.Click, btnModificaTC.Click, _
    btnModificaDerivativo.Click, btnModificaIntegrale.Click, _
    btnModificaSoglia.Click, btnModificaBanda.Click, _
    btnModificaTA.Click, btnModificaAttuazioneDAC.Click

        Dim btnModifica As KryptonButton
        Dim lblInputFB() As KryptonLabel = {lblRealInput, lblRealSetPoint, lblRealTC, lblRealBanda, _
            lblRealIntegrale, lblRealDerivativo, lblRealSoglia, lblRealAttuazioneDAC, lblRealTA}

        ' The button's Tag is the parameter index, from 0 to 8, and selects both the lblReal label
        ' and the Field slot. For example, Tag 2 edits lblRealTC and Field(2) of the selected
        ' channel.
        btnModifica = CType(sender, KryptonButton)

        ' Variabile del form di selezione
        ParamSelect = lblInputFB(CInt(btnModifica.Tag)).Text

        ' Tipo di apertura Form di Selezione
        If CInt(btnModifica.Tag) = 0 OrElse CInt(btnModifica.Tag) = 7 Then
            FlgParamRisorsa = 1
        Else
            FlgParamRisorsa = 2
        End If

        ' Richiamo la routine di selezione
        frmParametroFB.ShowDialog()

        ' Variabile del programma principale
        If FlgOK And ParamSelect <> String.Empty Then
            lblInputFB(CInt(btnModifica.Tag)).Text = ParamSelect
            SaveCanaliPID(CInt(CheckSetCanali.CheckedButton.Tag)).Field(CInt(btnModifica.Tag)) = _
                ParamSelect
        End If

    End Sub

    '----------------------------------------------------------------------
    ' Modifica attivazione del canale scelto
    '----------------------------------------------------------------------
    Private Sub Attiva_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkAttiva_Ch0.CheckedChanged, chkAttiva_Ch1.CheckedChanged, chkAttiva_Ch2.CheckedChanged, _
    chkAttiva_Ch3.CheckedChanged, chkAttiva_Ch4.CheckedChanged, chkAttiva_Ch5.CheckedChanged, _
    chkAttiva_Ch6.CheckedChanged, chkAttiva_Ch7.CheckedChanged
        ' Each enable box updates the channel given by its own Tag, not the channel shown in the
        ' panel, so every box must carry its channel index as Tag.
        Dim chkBox As KryptonCheckBox
        chkBox = CType(sender, KryptonCheckBox)
        SaveCanaliPID(CInt(chkBox.Tag)).EnaChPid = chkBox.Checked
    End Sub

    ''' <summary>
    ''' Writes into the channel currently selected in CheckSetCanali, so a button must be checked
    ''' whenever this box changes.
    ''' </summary>
    Private Sub chkRegTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRegTemp.CheckedChanged
        SaveCanaliPID(CInt(CheckSetCanali.CheckedButton.Tag)).RegTemp = chkRegTemp.Checked
    End Sub

    ''' <summary>
    ''' Stores the flag for the selected channel and shows the DAC actuation settings only while it
    ''' is enabled.
    ''' </summary>
    Private Sub chkEnaAttuazioneDAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnaAttuazioneDAC.CheckedChanged
        SaveCanaliPID(CInt(CheckSetCanali.CheckedButton.Tag)).EnaActDAC = chkEnaAttuazioneDAC.Checked
        GroupBoxAttuazioneDAC.Visible = chkEnaAttuazioneDAC.Checked
    End Sub
End Class
