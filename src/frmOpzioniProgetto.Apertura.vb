' Sets up the project options form when it opens and maps function keys to its sections. The Load
' handler runs a fixed sequence: it resets flags, hides the options panel, wires handlers and
' texts, writes a temporary save of external variables, config variables and nodes to TmpSave.ker,
' loads the settings, then updates multiports. The Shown handler calls VisualizzazioneOggetti only
' after Load has finished.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' F1–F5 check a section button only if it is visible, so hidden sections can't be opened from
    ''' the keyboard. F6 acts only when Terminale.Microprocessore contains "ARM", and F7 only when
    ''' btnConfigEspansioni is enabled.
    ''' </summary>
    Private Sub frmOpzioniProgetto_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If CheckButtonGenerale.Visible Then CheckButtonGenerale.Checked = True
            Case Keys.F2
                If CheckButtonSeriali.Visible Then CheckButtonSeriali.Checked = True
            Case Keys.F3
                If CheckButtonVarEsterne.Visible Then CheckButtonVarEsterne.Checked = True
            Case Keys.F4
                If CheckButtonNodiCAN.Visible Then CheckButtonNodiCAN.Checked = True
            Case Keys.F5
                If CheckButtonConfCAN.Visible Then CheckButtonConfCAN.Checked = True
            Case Keys.F6
                If Terminale.Microprocessore.Contains("ARM") Then btnParamFIFO_Click(sender, e)
            Case Keys.F7    'Configurazione Espansioni
                If btnConfigEspansioni.Enabled Then ConfigEspansioni(sender, e)
            Case Keys.F11
                Try
                    ' Display the main Help file 
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ProjectOptions.htm")
                Catch ex As Exception
                    ' A help failure is shown in a message box instead of being thrown from the
                    ' key handler.
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub AperturaOpzioniProgetto(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FlgOnLoad stays True through every setup step and is cleared before AggiornaMultiPort,
        ' so that call runs with the flag off.
        FlgOnLoad = True

        'Disabilitazione ChildForm
        FlgOK = False
        FlgChangeMode = False

        'Imposto invisibile Options
        PanelOptProgetto.Visible = False

        'Carica icone
        Me.Icon = SceltaIconaForm()

        'SetUp EventHandlers
        SetupEventHandlers()

        'Aggiornamento Testi 
        AggiornaTestiOpzioniProgetto()

        'Salvataggio temporaneo delle info Nodi e Var Ext e Varconfig, visto che durante l'ordinamento potrebbero scombinare il progetto
        Esegui_Salvataggio_VarExt_VarConfig_Nodi()

        'Caricamento Impostazioni nel Form
        CaricaOpzioniProgetto()

        FlgOnLoad = False

        'Aggiorna Multiports
        AggiornaMultiPort()
    End Sub

    Private Sub Esegui_Salvataggio_VarExt_VarConfig_Nodi()
        Try
            ' The writer is stored in the shared FileWriter field, which
            ' Salva_VarExt_VarConfig_Nodi uses, so it must be opened first. The default
            ' StreamWriter constructor overwrites any existing TmpSave.ker.
            FileWriter = Nothing : FileWriter = New System.IO.StreamWriter(WorkDirectory & "\Resources\TmpSave.ker")

            'Salvataggio Variabili Esterne 
            Salva_VarExt_VarConfig_Nodi()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs even when the save fails, so the shared writer is never left open.
            If Not FileWriter Is Nothing Then FileWriter.Close() : FileWriter = Nothing
        End Try
    End Sub

    Private Sub frmOpzioniProgetto_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        VisualizzazioneOggetti()
    End Sub

End Class
