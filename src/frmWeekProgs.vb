Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Edits weekly programs in a working copy and exchanges them with the device over ComRS232, using
''' three DATA operands per program.
''' </summary>
Public Class frmWeekProgs

    ''' <summary>
    ''' SaveWeekProgs is the working copy the window edits; WeekProgs changes only in
    ''' SalvaProgrammiSettimanali. IdWeekprog is the index whose values the controls show.
    ''' </summary>
    Private SaveWeekProgs As List(Of StrutturaWeekProg)
    Private IdWeekprog As Integer
    ''' <summary>
    ''' OK commits SaveWeekProgs into WeekProgs before closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SalvaProgrammiSettimanali()
        AggiornaRisorseAttive()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here leaves WeekProgs as it was, unless Trasmetti or Carica Valori already copied
    ''' the form into it.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

#Region "Tasto Trasmetti"

    'questa funzione trasferisce i valori degli operandi dal terminale alla PC con le modifiche
    'apportate dall'utente 
    'Trasferisce solo i dati già memorizzati e già modificati 
    'NON legge gli operandi non inizializzati

    Private Sub btnInvia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvia.Click

        Dim Flag As Boolean
        Dim indice As Integer
        Dim IdOpe As String
        Dim VBitRequest As Integer
        Dim VHexResponse As String
        Dim LenStrCount As Integer
        Dim IndexChDataReq As Integer
        Dim AddReq As Integer


        ' Exit Sub after a No answer still runs Finally, so frmTrasmetti.Termina is called even
        ' when nothing was sent.
        Try
            'chiede conferma per la trasmissione
            If MessageBox.Show(ResourcesLang(1181), ResourcesLang(1179), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            ' The debugger state is saved before it is switched off, so Finally restarts it only
            ' if it was running.
            Flag = FlgStartDebug

            If FlgStartDebug Then
                MDIMain.SpegniDebugger(True)
                Threading.Thread.Sleep(1000)
            End If

            FlgTx = 4

            'Visualizza il frmWait che impedisce l'utilizzo della stessa
            'il frmWait viene "distrutto" dalla stessa routine frmTrasmetti.Termina
            'quando viene richiamata
            frmWait.Show()
            frmWait.lblInfo.Text = ResourcesLang(500)

            frmWait.lblMessaggio.Text = DatiCOM
            frmWait.Refresh()
            frmWait.BringToFront()

            ' Setting 0 gives 9600, 2 gives 38400 and 3 gives 115200. Setting 1 and any other
            ' value fall back to 19200.
            Select Case My.Settings.BaudRateOnLine
                Case 0
                    SettingPort(9600)
                Case 2
                    SettingPort(38400)
                Case 3
                    SettingPort(115200)
                Case Else
                    SettingPort(19200)
            End Select

            frmWait.lblMessaggio.Text = DatiCOM
            'apertura com e impostazione parametri
            ComRS232.Open()
            ComRS232.DiscardInBuffer() 'pulisce buffer in ricezione
            ComRS232.ReadTimeout = 10000 'assegna il TimeOut in 10 secondi

            'carico le varibili con quelle del form  
            SalvaProgrammiSettimanali()

            ' SalvaProgrammiSettimanali has already copied the form into WeekProgs. The values
            ' sent are the ones on screen, and WeekProgs keeps them even if the window is then
            ' closed with Annulla.
            For indice = 0 To WeekProgs.Count - 1
                For AddReq = 0 To 2

                    ' Each weekly program uses three consecutive DATA operands: offset 0 for
                    ' weekdays, 1 for start time and 2 for end time. For example, indice 1 uses
                    ' FirstDATA_WP + 3 to + 5. The labels in LoadWeekProg show the same numbers.
                    IndexChDataReq = FirstDATA_WP + (indice * 3) + AddReq
                    IdOpe = IndexChDataReq.ToString

                    ' calcolo il valore già in base esadecimale in modo da
                    ' dover poi tradurre solo byte a byte 
                    'scrittura
                    If AddReq = 0 Then
                        Dim count As Integer = 0

                        'legge il bit che si vuole settare 
                        'considerando che in x3P sono inverti i giorni
                        For k = 0 To 6

                            ' Character k of Dow becomes bit k of the DATA word, so the weekday
                            ' behind each bit follows the order SaveWeekProg used. Example on ARM:
                            ' Monday and Friday give "1000100", that is 1 + 16 = 17, sent as 0011.
                            If WeekProgs(indice).Dow.Substring(k, 1) = "1" Then
                                count += CInt(2 ^ k)
                            End If

                        Next

                        VBitRequest = count

                    ElseIf AddReq = 1 Then
                        ' Times are sent as minutes since midnight, taken from an "HH:MM" string.
                        ' Example: "07:30" gives 7 * 60 + 30 = 450, sent as 01C2. The combo boxes
                        ' keep this within 0 to 1439.
                        VBitRequest = CInt(WeekProgs(indice).OraIniziale.Substring(0, 2)) * 60
                        VBitRequest += CInt(WeekProgs(indice).OraIniziale.Substring(3, 2))
                    Else
                        VBitRequest = CInt(WeekProgs(indice).OraFinale.Substring(0, 2)) * 60
                        VBitRequest += CInt(WeekProgs(indice).OraFinale.Substring(3, 2))
                    End If

                    ' The frame is STX, 00D, the four-digit hex operand address, this four-digit
                    ' value, EOT, the check sum and ETX. The check sum covers 00D through EOT, not
                    ' STX or ETX.
                    VHexResponse = Hex(VBitRequest).PadLeft(4, "0"c)

                    'abbinamento delle due stringhe
                    Dim VHexRequest As String = "00D" & Hex(IdOperandi("DATA" & Separatore & IdOpe)).PadLeft(4, "0"c) & VHexResponse & Chr(4)
                    'la funzione calcola il chech sum e lo aggiunge alla stringa
                    VHexRequest = Chr(2) & VHexRequest & CalcolaCheck(VHexRequest) & Chr(3)

                    'svuota il buffer in ricezione
                    ComRS232.DiscardInBuffer()
                    'imposta il TimeOut a 1 secondo
                    ComRS232.ReadTimeout = 1000
                    'NO attesa risposta BYTE x BYTE
                    'invio al terminale il comando 
                    ComRS232.Write(VHexRequest)
                    Risposta = frmTrasmetti.AttesaRS232Stringa(Chr(3), True, 1500)

                    ' A reply counts as acknowledged only if it is at least 5 characters long and
                    ' holds an ACK character or the text 06. Anything else stops the whole
                    ' transfer, and the operands sent before it stay written.
                    If (Risposta.Length >= 5 AndAlso (Risposta.Contains(Chr(6)) OrElse Risposta.Contains("06"))) Then
                        'ACK
                        'effettua la scrittura senza alcuna richiesta
                        'per la riattivazione del debug
                        Risposta = "Write OK"
                    Else
                        'NACK
                        Throw New ArgumentException("NACK !")

                    End If
                Next

            Next

            'chiude la seriale e visualizza messaggio
            CloseAndMessage(ResourcesLang(353), ResourcesLang(1179), MessageBoxIcon.Asterisk) 'trasferimento terminale completato


        Catch Err As ArgumentException
            ' ArgumentOutOfRangeException derives from ArgumentException, so a Dow or time string
            ' too short for Substring is also reported here as NACK.
            MessageBox.Show("NACK !", ResourcesLang(1179), MessageBoxButtons.OK, MessageBoxIcon.Hand)

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Hand)

        Finally
            'Termina la gestione della trasmissione
            frmTrasmetti.Termina()
            'riattiva il debugger
            If Flag Then MDIMain.AccendiDebugger()
            If frmWait.Visible Then frmWait.Close()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Reads weekdays, start and end time of every program from the device into SaveWeekProgs.
    ''' LoadWeekProg runs after the Try even on No or on error, so programs read before a failure
    ''' are shown.
    ''' </summary>
    Private Sub btnCaricaValori_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCaricaValori.Click
        Dim FlagStartDebugger As Boolean
        Dim indice As Integer
        Dim IdOpe As String
        Dim intValue As Integer
        Dim hexText As String
        Dim Stringa As String
        Dim LenStrCount As Integer
        Dim IndexChDataReq As Integer
        Dim AddReq As Integer

        Try

            SaveWeekProg()
            'chiede conferma per la trasmissione
            If MessageBox.Show(ResourcesLang(1181), ResourcesLang(1179), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                FlagStartDebugger = FlgStartDebug

                If FlgStartDebug Then
                    MDIMain.SpegniDebugger(True)
                    Threading.Thread.Sleep(1000)
                End If

                FlgTx = 4   'ricezione

                'Visualizza il frmWait che impedisce l'utilizzo della stessa
                'il frmWait viene "distrutto" dalla stessa routine frmTrasmetti.Termina
                'quando viene richiamata
                frmWait.Show()
                frmWait.lblInfo.Text = ResourcesLang(500)

                frmWait.lblMessaggio.Text = DatiCOM
                frmWait.Refresh()
                frmWait.BringToFront()

                Select Case My.Settings.BaudRateOnLine
                    Case 0
                        SettingPort(9600)
                    Case 2
                        SettingPort(38400)
                    Case 3
                        SettingPort(115200)
                    Case Else
                        SettingPort(19200)
                End Select

                frmWait.lblMessaggio.Text = DatiCOM
                'apertura com e impostazione parametri
                ComRS232.Open()
                ComRS232.DiscardInBuffer() 'pulisce buffer in ricezione
                ComRS232.ReadTimeout = 10000 'assegna il TimeOut in 10 secondi

                'carico le varibili con quelle del form  
                SalvaProgrammiSettimanali()

                ' WeekProgs takes the screen values before reading, but the values read go only
                ' into SaveWeekProgs. They reach WeekProgs only through OK.
                For indice = 0 To WeekProgs.Count - 1
                    For AddReq = 0 To 2

                        IndexChDataReq = FirstDATA_WP + (indice * 3) + AddReq
                        IdOpe = IndexChDataReq.ToString

                        'sono presenti 3 data per ogni week prog 
                        'Dow , OraIniziliale , Orafinale 
                        'ognuno deve leggere 4 cifre esadecimali

                        'creazione stringa 
                        'aggiunta del comando esadecimale per la lettura e del carattere di fine
                        hexText = "00d" & Hex(IdOperandi("DATA" & Separatore & IdOpe)).PadLeft(4, "0"c) & "01"
                        ' The read frame differs from the write frame in the lowercase d and in 01
                        ' in place of value and EOT. Again the check sum covers only the body.
                        hexText = Chr(2) & hexText & CalcolaCheck(hexText) & Chr(3)

                        'svuota il buffer in ricezione
                        ComRS232.DiscardInBuffer()
                        'imposta il TimeOut a 1 secondo
                        ComRS232.ReadTimeout = 1000
                        'NO attesa risposta BYTE x BYTE
                        'invio al terminale il comando 
                        ComRS232.Write(hexText)
                        Risposta = frmTrasmetti.AttesaRS232Stringa(Chr(3), True, 1500)

                        'traduzione per valore day a byte
                        Stringa = String.Empty

                        'controllo che la risposta sia corretta
                        If Risposta.Contains(Chr(3)) AndAlso Risposta.Length >= 8 Then

                            ' This point is reached only if the reply holds ETX and has at least 8
                            ' characters, so Substring(1, 4) cannot go out of range. Otherwise the
                            ' loop stops with NACK.
                            If AddReq = 0 Then
                                For j = 0 To 6
                                    ' Bit j of the received word becomes character j of Dow, the
                                    ' same mapping used when sending. Bits above 6 are ignored.
                                    If (System.Convert.ToInt32(Risposta.Substring(1, 4), 16) And CInt(2 ^ j)) > 0 Then
                                        'bit a 1
                                        Stringa = Stringa & "1"
                                    Else
                                        'bit a 0
                                        Stringa = Stringa & "0"
                                    End If

                                Next

                                SaveWeekProgs(indice).Dow = Stringa

                            ElseIf AddReq = 1 Then
                                ' This is the inverse of the write encoding. Example: 450 Mod 60 =
                                ' 30 and 450 \ 60 = 7, giving "07:30".
                                intValue = System.Convert.ToInt32(Risposta.Substring(1, 4), 16) Mod 60
                                Stringa = ":" & intValue.ToString.PadLeft(2, "0"c)
                                intValue = System.Convert.ToInt32(Risposta.Substring(1, 4), 16) \ 60
                                Stringa = intValue.ToString.PadLeft(2, "0"c) & Stringa

                                SaveWeekProgs(indice).OraIniziale = Stringa

                            Else
                                intValue = System.Convert.ToInt32(Risposta.Substring(1, 4), 16) Mod 60
                                Stringa = ":" & intValue.ToString.PadLeft(2, "0"c)
                                intValue = System.Convert.ToInt32(Risposta.Substring(1, 4), 16) \ 60
                                Stringa = intValue.ToString.PadLeft(2, "0"c) & Stringa

                                SaveWeekProgs(indice).OraFinale = Stringa
                            End If

                        Else
                            Throw New ArgumentException("NACK !")
                        End If

                    Next

                Next

                'chiude la seriale e visualizza messaggio
                CloseAndMessage(ResourcesLang(353), ResourcesLang(1179), MessageBoxIcon.Asterisk) 'trasferimento terminale completato

            End If

        Catch Ex As ArgumentException
            MessageBox.Show("NACK !", ResourcesLang(1298), MessageBoxButtons.OK, MessageBoxIcon.Hand)

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Hand)

        Finally
            'Termina la gestione della trasmissione
            frmTrasmetti.Termina()
            'riattiva il debugger
            If FlagStartDebugger Then MDIMain.AccendiDebugger()
            If frmWait.Visible Then frmWait.Close()

        End Try

        'trasferisce il dato per l'aggiornmanmento del programma
        LoadWeekProg()

    End Sub

    Private Sub frmWeekProgs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim index As Integer
        'Visualizza l'icona dell'applicazione nella barra del TItle
        Me.Icon = SceltaIconaForm()
        'carica la lingua nella form 
        AggiornaTestiWeekProgs()

        cmbOraIniziale.Items.Clear()
        cmbOraFinale.Items.Clear()
        ' Hours 00-23 and minutes 00-59 are zero-padded so they match the two-digit parts of
        ' "HH:MM".
        For index = 0 To 23
            cmbOraIniziale.Items.Add(index.ToString.PadLeft(2, "0"c))
            cmbOraFinale.Items.Add(index.ToString.PadLeft(2, "0"c))
        Next
        cmbOraIniziale.SelectedIndex = 0
        cmbOraFinale.SelectedIndex = 0

        cmbMinutiIniziali.Items.Clear()
        cmbMinutiFinali.Items.Clear()
        For index = 0 To 59
            cmbMinutiIniziali.Items.Add(index.ToString.PadLeft(2, "0"c))
            cmbMinutiFinali.Items.Add(index.ToString.PadLeft(2, "0"c))
        Next
        cmbMinutiIniziali.SelectedIndex = 0
        cmbMinutiFinali.SelectedIndex = 0
        'carico le varie week prog
        cmbWeekProg.Items.Clear()
        For index = 0 To NumWeekProgs - 1
            cmbWeekProg.Items.Add(index + 1)
        Next

        ' CaricaProgrammiSettimanali must come first, because LoadWeekProg reads SaveWeekProgs.
        CaricaProgrammiSettimanali()
        LoadWeekProg()

        ' This needs NumWeekProgs of at least 1. The SelectedIndexChanged raised here saves and
        ' reloads program 0 and corrects the labels built while the index was -1.
        cmbWeekProg.SelectedIndex = 0

    End Sub

    Private Sub AggiornaTestiWeekProgs()
        ' *** übersetzung ***
        Me.Text = ResourcesLang(1166)               '"Impostazioni Programmi Settimanali"
        btnAnnulla.Text = ResourcesLang(10)         '"Annulla"
        CheckButtonLunedi.Text = ResourcesLang(1167)            '"Lunedi"
        CheckButtonMartedi.Text = ResourcesLang(1168)           '"Martedi"
        CheckButtonMercoledi.Text = ResourcesLang(1169)         '"Mercoledi"
        CheckButtonGiovedi.Text = ResourcesLang(1170)           '"Giovedi"
        CheckButtonVenerdi.Text = ResourcesLang(1171)           '"Venerdi"
        CheckButtonSabato.Text = ResourcesLang(1172)            '"Sabato"
        CheckButtonDomenica.Text = ResourcesLang(1173)          '"Domenica"
        lblTitolo.Text = ResourcesLang(1174) & " : n^ " '"Selezionare Programma" 
        btnInvia.Text = ResourcesLang(150) '"Trasmetti"
        btnCaricaValori.Text = ResourcesLang(1394)   '"Carica Valori dal PLC"
        chkEnaWeekProg.Text = ResourcesLang(1182) '"Abilitazione Prog.Settimanali"

    End Sub

    ''' <summary>
    ''' Stores the controls, then copies every program back into WeekProgs. SaveWeekProgs must have
    ''' at least as many entries as WeekProgs.
    ''' </summary>
    Private Sub SalvaProgrammiSettimanali()
        Dim Index As Integer
        SaveWeekProg()
        For Index = 0 To WeekProgs.Count - 1

            With (WeekProgs(Index))
                .EnaWeekProg = SaveWeekProgs(Index).EnaWeekProg
                .OraIniziale = SaveWeekProgs(Index).OraIniziale
                .OraFinale = SaveWeekProgs(Index).OraFinale
                .Dow = SaveWeekProgs(Index).Dow
            End With
        Next
    End Sub

    Private Sub CaricaProgrammiSettimanali()

        Dim Index As Integer

        ' Builds a new working copy with one entry per WeekProgs entry, filled field by field.
        SaveWeekProgs = New List(Of StrutturaWeekProg)
        SaveWeekProgs.Clear()

        For Index = 0 To WeekProgs.Count - 1
            SaveWeekProgs.Add(New StrutturaWeekProg)
            With SaveWeekProgs(Index)
                .EnaWeekProg = WeekProgs(Index).EnaWeekProg
                .OraIniziale = WeekProgs(Index).OraIniziale
                .OraFinale = WeekProgs(Index).OraFinale
                .Dow = WeekProgs(Index).Dow
            End With
        Next
    End Sub

    ''' <summary>
    ''' Save before load: the values on screen belong to the old program and are stored before the
    ''' new one is shown. SaveWeekProgs is Nothing until CaricaProgrammiSettimanali runs in Load,
    ''' hence the guard.
    ''' </summary>
    Private Sub cmbWeekProg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWeekProg.SelectedIndexChanged
        If SaveWeekProgs Is Nothing Then Exit Sub

        'save week prog . nella struttura save weekProgs
        SaveWeekProg()

        'load week prog . costruiro
        LoadWeekProg()
    End Sub


    ''' <summary>
    ''' Writes the controls into the program at IdWeekprog, which still holds the program shown
    ''' before, so it must run before LoadWeekProg changes IdWeekprog. The enable flag is kept only
    ''' in entry 0 and is shared by all programs.
    ''' </summary>
    Private Sub SaveWeekProg()

        SaveWeekProgs(0).EnaWeekProg = chkEnaWeekProg.Checked

        'salva i valori in base alle week prog scelte  caricate in SaveWEekProgs
        SaveWeekProgs(IdWeekprog).OraIniziale = cmbOraIniziale.Text & ":" & cmbMinutiIniziali.Text
        SaveWeekProgs(IdWeekprog).OraFinale = cmbOraFinale.Text & ":" & cmbMinutiFinali.Text
        SaveWeekProgs(IdWeekprog).Dow = String.Empty
        ' The Dow string order depends on the processor. On ARM, position 0 is Monday and 6 is
        ' Sunday; otherwise position 0 is Sunday and 6 is Monday. LoadWeekProg must read it back
        ' in the same order.
        If Terminale.Microprocessore.Contains("ARM") Then
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonLunedi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonMartedi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonMercoledi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonGiovedi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonVenerdi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonSabato.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonDomenica.Checked, "1", "0")
        Else
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonDomenica.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonSabato.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonVenerdi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonGiovedi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonMercoledi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonMartedi.Checked, "1", "0")
            SaveWeekProgs(IdWeekprog).Dow += If(CheckButtonLunedi.Checked, "1", "0")
        End If
    End Sub

    Private Sub LoadWeekProg()

        ' SelectedIndex is -1 when nothing is selected, and program 0 is used then. The labels
        ' below use SelectedIndex directly.
        IdWeekprog = cmbWeekProg.SelectedIndex
        If IdWeekprog < 0 Then IdWeekprog = 0

        'carica il programma settimanale selezionato e lo salva nella variabile 

        lblEnaWeekProg.Text = ResourcesLang(1175) & " : SYS" & Separatore & (FirstSYS_WP + cmbWeekProg.SelectedIndex).ToString

        ' On these terminals the shared enable box is cleared and hidden, so the next SaveWeekProg
        ' stores False in entry 0.
        If Terminale.Microprocessore.Contains("ARM") OrElse Terminale.CanOpen OrElse Terminale.Micro36109 OrElse Terminale.Versione_D Then

            'per i terminali che non possono gestire la week prog i controlli sono disabilitati
            chkEnaWeekProg.Checked = False
            chkEnaWeekProg.Enabled = False
            chkEnaWeekProg.Visible = False
        Else

            'abilita o disabilita la week prog in base al bit nella DATA
            chkEnaWeekProg.Checked = SaveWeekProgs(0).EnaWeekProg
            chkEnaWeekProg.Enabled = True
            chkEnaWeekProg.Visible = True

        End If

        'carica i valori 
        lblOraIniziale.Text = ResourcesLang(1176) & " [ DATA" & Separatore & (FirstDATA_WP + (cmbWeekProg.SelectedIndex * 3) + 1).ToString & " ]"
        ' OraIniziale and OraFinale must be in "HH:MM" form, with hours at positions 0-1 and
        ' minutes at 3-4, or Substring throws.
        cmbOraIniziale.Text = SaveWeekProgs(IdWeekprog).OraIniziale.Substring(0, 2)
        cmbMinutiIniziali.Text = SaveWeekProgs(IdWeekprog).OraIniziale.Substring(3, 2)

        lblOraFinale.Text = ResourcesLang(1177) & " [ DATA" & Separatore & (FirstDATA_WP + (cmbWeekProg.SelectedIndex * 3) + 2).ToString & " ]"
        cmbOraFinale.Text = SaveWeekProgs(IdWeekprog).OraFinale.Substring(0, 2)
        cmbMinutiFinali.Text = SaveWeekProgs(IdWeekprog).OraFinale.Substring(3, 2)

        lblDow.Text = ResourcesLang(1178) & " [ DATA" & Separatore & (FirstDATA_WP + (cmbWeekProg.SelectedIndex * 3) + 0).ToString & " ]"

        ' A Dow shorter than 7 characters leaves the buttons as they were for the previous
        ' program.
        If SaveWeekProgs(IdWeekprog).Dow.Length >= 7 Then
            If Terminale.Microprocessore.Contains("ARM") Then
                ' The 0 or 1 converts to Boolean, so 0 means unchecked. The position order must
                ' match SaveWeekProg.
                CheckButtonLunedi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(0, 1) = "0", 0, 1)
                CheckButtonMartedi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(1, 1) = "0", 0, 1)
                CheckButtonMercoledi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(2, 1) = "0", 0, 1)
                CheckButtonGiovedi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(3, 1) = "0", 0, 1)
                CheckButtonVenerdi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(4, 1) = "0", 0, 1)
                CheckButtonSabato.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(5, 1) = "0", 0, 1)
                CheckButtonDomenica.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(6, 1) = "0", 0, 1)
            Else
                CheckButtonDomenica.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(0, 1) = "0", 0, 1)
                CheckButtonSabato.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(1, 1) = "0", 0, 1)
                CheckButtonVenerdi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(2, 1) = "0", 0, 1)
                CheckButtonGiovedi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(3, 1) = "0", 0, 1)
                CheckButtonMercoledi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(4, 1) = "0", 0, 1)
                CheckButtonMartedi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(5, 1) = "0", 0, 1)
                CheckButtonLunedi.Checked = If(SaveWeekProgs(IdWeekprog).Dow.Substring(6, 1) = "0", 0, 1)
            End If
        End If

    End Sub
    
End Class
