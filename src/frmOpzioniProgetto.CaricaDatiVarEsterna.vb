Option Compare Text
Option Explicit On
Option Strict Off

#Region " Imports "

Imports ComponentFactory.Krypton.Toolkit
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma

#End Region

Partial Public Class frmOpzioniProgetto
    Inherits KryptonForm

#Region " Metodi "

    ' Carica i dati relativi alla Variabile Esterna selezionata 
    Private Sub CaricaDatiVariabileEsterna()

        ' The array order must match the RD_WR_Continua values 0 to 5, because the stored value
        ' indexes it directly. A value outside that range raises an exception, and the handler
        ' closes the form.
        Dim TipiButtonReadCMD As KryptonRadioButton()
        Dim NumVarExt As Integer = 0

        Try

            ' ***************************************
            ' *** SELEZIONE TIPO LETTURA/SCRITTURA ***
            ' ***************************************

            ' Creo un array per gestire in modo veloce lo stato dei RadioButton
            TipiButtonReadCMD = New KryptonRadioButton() {rbNessuna, _
                                                          rbLetturaContinua, _
                                                          rbScritturaContinua, _
                                                          rbLetturaINDEX, _
                                                          rbScritturaINDEX, _
                                                          rbInizializzazione}

            ' Se il microprocessore contiene ARM mostro i pulsanti Lettura_Scrittura Indexate
            rbLetturaINDEX.Visible = Terminale.Microprocessore.Contains("ARM")
            rbScritturaINDEX.Visible = Terminale.Microprocessore.Contains("ARM")
            rbInizializzazione.Visible = Terminale.Microprocessore.Contains("ARM")

            gbImpVarExt.Visible = True

            ' ****************************************************************************
            ' *** VISUALIZZA LE DEFINIZIONI RELATIVE ALLA VARIABILE ESTERNA SELEZIONATA ***
            ' ****************************************************************************

            ' Ricavo l'item selezionato
            If dgvVariabiliEsterne.CurrentCellAddress.Y < 0 Then Exit Sub

            ' Column 0 holds the 1-based variable number, so a row showing 1 maps to
            ' VariabiliEsterne(0).
            NumVarExt = CInt(dgvVariabiliEsterne(0, dgvVariabiliEsterne.CurrentCellAddress.Y).Value) - 1

            ' Errore nessuna Variabile presente
            If NumVarExt < 0 Then Exit Sub

            ' Ricavo tutti i seriali disponibili
            cmbSeriale.Items.Clear()
            cmbSeriale.Items.AddRange(Funzioni_Programma.RiempiCombo(Terminale.Seriali))
            cmbSeriale.Items.Remove("INTERNAL")

            ' Se M91 agiungo la CAN_0 
            If Terminale.CanOpen AndAlso Terminale.Microprocessore = "M91" Then cmbSeriale.Items.Add("CAN_0")

            ' Seleziono l'item utilizzato da Variabile
            cmbSeriale.SelectedItem = VariabiliEsterne(NumVarExt).Com

            ' Carico tutti gli indirizzi disponibili
            cmbIndirizzo.Items.Clear()
            For indice As Integer = 0 To 127 ' Indirizzo nodo

                cmbIndirizzo.Items.Add(indice.ToString)

            Next


            ' Seleziono l'item utilizzato da Variabile
            cmbIndirizzo.SelectedItem = VariabiliEsterne(NumVarExt).NodeAddr

            ' *** Gestione soluzione per visualizzazione dati letto da Variabile BIT su porta Seriale ***

            ' Carico tutti i filtri bitvar
            cmbNumFiltriBitVar.Items.Clear()
            For indice As Integer = 1 To 15

                cmbNumFiltriBitVar.Items.Add(indice.ToString)

            Next

            ' Carico la quantità dei dati letti disponibili
            cmbNumDataRead.Items.Clear()
            If Terminale.Microprocessore.Contains("ARM") Then

                ' The ARM list is 1 followed by 3 to 127, with no 0 or 2. A stored 0 or 2 is
                ' rewritten to 1 in the variable itself so that a list item matches.
                cmbNumDataRead.Items.Add("1")

                For indice As Integer = 3 To 127

                    cmbNumDataRead.Items.Add(indice.ToString)

                Next

                ' Se VAriabile esterna rtu master o non disponibile la setto = 1
                If VariabiliEsterne(NumVarExt).NumDataRead = "0" Or VariabiliEsterne(NumVarExt).NumDataRead = "2" Then VariabiliEsterne(NumVarExt).NumDataRead = "1"

            Else

                ' Non-ARM processors offer only even counts from 0 to 32.
                For indice As Integer = 0 To 32 Step 2

                    cmbNumDataRead.Items.Add(indice.ToString)

                Next

            End If

            ' *** Seleziono l'item utilizzato da Variabile ***   

            ' Se NumDataRead >= 128 allora devo visualizzare il CheckBox Filtro e gli item della seconda combo
            If CInt(VariabiliEsterne(NumVarExt).NumDataRead) >= 128 Then

                chkFiltraBitVar.Checked = True
                ' In filter mode the data-read combo shows its first item, which is "1" on ARM and
                ' "0" otherwise.
                cmbNumDataRead.SelectedIndex = 0

                ' A packed value above 143 has a filter count outside 1 to 15 and falls back to
                ' the first filter item.
                If (CInt(VariabiliEsterne(NumVarExt).NumDataRead) - 128) > 15 Then

                    cmbNumFiltriBitVar.SelectedIndex = 0

                Else

                    ' The stored value packs the bit filter as 128 plus a filter count of 1 to 15,
                    ' and the filter list starts at "1", so 131 means 3 filters and selects index
                    ' 2.
                    cmbNumFiltriBitVar.SelectedIndex = CInt(VariabiliEsterne(NumVarExt).NumDataRead) - 128 - 1

                End If

            Else  ' Se < 128 allora visualizzo la comobo con tutti i dati letti senza le selezioni filtro bitvar

                chkFiltraBitVar.Checked = False
                cmbNumDataRead.SelectedItem = VariabiliEsterne(NumVarExt).NumDataRead
                ImpostaTestoHelpData()

                ' Azzero item della combo filtri
                cmbNumFiltriBitVar.SelectedIndex = 0

            End If

            ' Visualizza il testo di Help del NumDataRead selezionato
            VisualizzazioneNumDataRead()

            ' Visualizza i dati aggiornati
            AggiornaViewVarExt()

            txtIndOrigine.Text = VariabiliEsterne(NumVarExt).OriginAddr

            txtDataDestinazione.Text = VariabiliEsterne(NumVarExt).DataDest

            cmbDimensione.SelectedItem = VariabiliEsterne(NumVarExt).DimVar

            ' *** Gestione SDO attiva solo per Variabili CAN_X ***

            rbPDO.Checked = VariabiliEsterne(NumVarExt).Attributo
            rbSDO.Checked = Not VariabiliEsterne(NumVarExt).Attributo

            ' Attributo drives both the PDO/SDO pair and the 0x03/0x04 pair, so PDO always pairs
            ' with 0x03 and SDO with 0x04.
            rb0x03.Checked = VariabiliEsterne(NumVarExt).Attributo
            rb0x04.Checked = Not VariabiliEsterne(NumVarExt).Attributo


            ' ************************************************************
            ' *** Visualizza Tipo di Variabile selezionata RD_WR_Codinua ***
            ' ************************************************************

            TipiButtonReadCMD(VariabiliEsterne(NumVarExt).RD_WR_Continua).Checked = True

            cmbPosizione.SelectedItem = VariabiliEsterne(NumVarExt).PosData

            cmbNumPDO.SelectedItem = VariabiliEsterne(NumVarExt).NumPDO

            txtSubIndiceVarExt.Text = VariabiliEsterne(NumVarExt).SubIndice

            ' A False Long_Reve selects the first format item, and True selects the second.
            cmbLongWideForm.SelectedIndex = If(VariabiliEsterne(NumVarExt).Long_Reve = False, 0, 1)

            ' Salvo l'indice selezionato
            IdSelItem(0) = NumVarExt

        Catch ex As Exception

            ' Any load failure shows the message, sets FlgOK to False and closes the form.
            Windows.Forms.MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()

        End Try

    End Sub

    Private Sub dgvVariabiliEsterne_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVariabiliEsterne.CellValueChanged

        Dim NumVarExt As Integer

        ' *** Indirizzo Origine ***
        If dgvVariabiliEsterne.CurrentCellAddress.X = 2 Then

            ' An empty name is not accepted. The stored name is written back into column 2.
            NumVarExt = CInt(dgvVariabiliEsterne(0, dgvVariabiliEsterne.CurrentCellAddress.Y).Value) - 1

            ' Se il nome non é vuoto lo cambio altrimenti lo ripristino
            If Not dgvVariabiliEsterne(2, dgvVariabiliEsterne.CurrentCellAddress.Y).Value Is Nothing AndAlso _
            dgvVariabiliEsterne(2, dgvVariabiliEsterne.CurrentCellAddress.Y).Value.ToString <> String.Empty Then

                VariabiliEsterne(NumVarExt).Nome = dgvVariabiliEsterne(2, dgvVariabiliEsterne.CurrentCellAddress.Y).Value.ToString

            Else

                dgvVariabiliEsterne(2, dgvVariabiliEsterne.CurrentCellAddress.Y).Value = VariabiliEsterne(NumVarExt).Nome

            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves the previously shown variable before loading the new one. When zero or several rows
    ''' are selected, IdSelItem(0) becomes -1 and the detail fields are hidden.
    ''' </summary>
    Private Sub dgvVariabiliEsterne_SelectionChanged(sender As Object, e As EventArgs) Handles dgvVariabiliEsterne.SelectionChanged

        Try

            ' Selection changes raised while the form loads must not save or reload.
            If FlgOnLoad Then Exit Sub

            ' Effettuo il salvataggio 
            EseguiSalvataggioVarEsterna(IdSelItem(0))

            ' Seleziona la variabile 
            If dgvVariabiliEsterne.SelectedRows.Count = 1 Then

                CaricaDatiVariabileEsterna()

            Else  ' Non cambio nulla

                ' Resetto la selezione
                IdSelItem(0) = -1

                ' Nascondo i dati
                NascondiDatiVariabili(True)

            End If

        Catch ex As Exception

            Windows.Forms.MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Option Compare Text makes these comparisons case-insensitive. A name must be longer than 3
    ''' characters, so "CAN_0" qualifies while a bare "COM" does not.
    ''' </summary>
    Private Sub cmbSeriale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeriale.SelectedIndexChanged

        ' *** Aggiorno Tipo Protocollo ***
        If (cmbSeriale.Text.Length > 3 AndAlso (cmbSeriale.Text.Substring(0, 3) = "CAN" Or cmbSeriale.Text.Substring(0, 3) = "COM")) Then

            ' Aggiorno gli oggetti diversi tra CAN e Seriale
            AggiornaViewVarExt()

        End If

        If Not FlgOnLoad Then

            ' Aggiorno la lista Variabili
            dgvVariabiliEsterne(3, dgvVariabiliEsterne.CurrentCellAddress.Y).Value = cmbSeriale.Text

            ' Gestione numero progressivo CAN_X
            '-----------------------------------

            Dim NumSeriale(5) As Integer
            Dim FlgNumProge As Integer      ' 0 No, 1 Si
            Dim ValProge As String

            ' Renumbers column 1 for every row. The final digit of the port name selects one of
            ' six counters, so it must be 0 to 5. Each row gets the running count for its port.
            ' For example, rows COM1, COM1, CAN_0 get 1, 2, 1. A name that is empty or does not
            ' end in a digit gets 0.
            For Each riga As DataGridViewRow In dgvVariabiliEsterne.Rows

                FlgNumProge = 0

                ValProge = VariabiliEsterne(riga.Index).Com

                If riga.Index = dgvVariabiliEsterne.CurrentCellAddress.Y Then

                    ' The current row takes its port from the grid cell just written, because the
                    ' variable has not been saved yet.
                    ValProge = dgvVariabiliEsterne(3, dgvVariabiliEsterne.CurrentCellAddress.Y).Value.ToString

                End If

                ' Gestione canali CAN (soluzione corretta)

                If ValProge <> String.Empty Then

                    ' Calcolo il valore successivo per indici numerici
                    Dim indice As String = ValProge.Last
                    If IsNumeric(indice) Then

                        ' Under Option Strict Off the digit string converts implicitly to the
                        ' array index.
                        NumSeriale(indice) += 1
                        FlgNumProge = NumSeriale(indice)

                    End If

                End If

                dgvVariabiliEsterne(1, riga.Index).Value = FlgNumProge.ToString

            Next

        End If

    End Sub

    Private Sub cmbIndirizzo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIndirizzo.SelectedIndexChanged

        If Not FlgOnLoad Then
            ' Column 4 of the grid mirrors the node address. During load the grid is not touched.
            dgvVariabiliEsterne(4, dgvVariabiliEsterne.CurrentCellAddress.Y).Value = cmbIndirizzo.Text
        End If

    End Sub

    Private Sub rbSDO_CheckedChanged(sender As Object, e As EventArgs) Handles rbSDO.CheckedChanged, rbPDO.CheckedChanged

        ' Aggiorno gli oggetti visualizzati
        AggiornaViewVarExt()

    End Sub

    Private Sub AggiornaViewVarExt()

        Dim FlgARM As Boolean
        Dim FlgRTUMaster As Boolean

        Dim ListaComboMicro As KryptonComboBox()

        ' With no port chosen, the view is left unchanged.
        If cmbSeriale.Text = String.Empty Then Exit Sub

        ' Visualizzo il gruppo PDO/SDO solo per CAN_0
        GroupBoxPDOSDO.Visible = (cmbSeriale.Text = "CAN_0")

        ' Imposto la label dell'indirizzo origine
        If cmbSeriale.Text = "CAN_0" Then

            ' On CAN_0 the origin label depends on the PDO/SDO mode. Any other port uses a single
            ' label.
            If Not rbSDO.Checked Then

                lblIndOrigine.Text = ResourcesLang(226) & " [DEC] :"

            Else

                lblIndOrigine.Text = ResourcesLang(263) & " [DEC] :"

            End If

        Else

            lblIndOrigine.Text = ResourcesLang(227) & " [DEC] :"

        End If


        ' *** Tipo di Variabile CAN o COM ***
        '-----------------------------------
        If cmbSeriale.Text.Contains("CAN") Then

            ' Gestione visualizzazione oggetti CAN
            lblPosizione.Visible = (Not rbSDO.Checked)
            lblPosizione.Text = ResourcesLang(229)
            cmbPosizione.Visible = (Not rbSDO.Checked)
            btnPosVarExtConsecutivi.Visible = (Not rbSDO.Checked)

            lblNumPDO.Visible = (Not rbSDO.Checked)
            lblNumPDO.Text = ResourcesLang(230)
            cmbNumPDO.Visible = (Not rbSDO.Checked)
            btnPDOVarExtConsecutivi.Visible = (Not rbSDO.Checked)

            btnSubIVarExtConsecutivi.Visible = rbSDO.Checked
            lblSubIndiceVarExt.Visible = rbSDO.Checked
            txtSubIndiceVarExt.Visible = rbSDO.Checked

            GroupBoxReadCMD.Visible = False

            cmbLongWideForm.Visible = False

        Else  ' DA Nascondere e gestire per le variabili COM

            lblPosizione.Text = "WR CMD"
            lblNumPDO.Text = "RD CMD"

            btnSubIVarExtConsecutivi.Visible = False
            lblSubIndiceVarExt.Visible = False
            txtSubIndiceVarExt.Visible = False

            ' *** Microprocessore e tipo di Variabile ***
            ListaComboMicro = New KryptonComboBox() {cmbProtoCom0, cmbProtoCom1, cmbProtoCom2, cmbProtoCom3, cmbProtoCom4, cmbProtoCom5}

            FlgRTUMaster = False

            ' The final digit of the port name picks the matching cmbProtoComN. It must be 0 to 5.
            ' Only RTU_MASTER_CMD shows the WR CMD and RD CMD fields.
            If ListaComboMicro(cmbSeriale.Text.Last.ToString).Text = "RTU_MASTER_CMD" Then FlgRTUMaster = True


            lblPosizione.Visible = FlgRTUMaster
            cmbPosizione.Visible = FlgRTUMaster
            btnPosVarExtConsecutivi.Visible = FlgRTUMaster

            lblNumPDO.Visible = FlgRTUMaster
            cmbNumPDO.Visible = FlgRTUMaster
            btnPDOVarExtConsecutivi.Visible = FlgRTUMaster

            ' Visualizzo solo per micro ARM
            GroupBoxReadCMD.Visible = If(Terminale.Microprocessore.Contains("ARM") AndAlso ListaComboMicro(cmbSeriale.Text.Last.ToString).Text.ToUpper = "RTU_MASTER", True, False)

            ' The long/wide format combo is shown only on ARM with a LONG_WIDE dimension, and
            ' never while bit filtering is on.
            FlgARM = If(Terminale.Microprocessore.Contains("ARM") AndAlso cmbDimensione.Text.ToUpper = "LONG_WIDE", True, False)

            ' *** Gestione soluzione per visualizzazione dati letto da Variabile BIT su porta Seriale ***
            If Terminale.Microprocessore.Contains("ARM") AndAlso chkFiltraBitVar.Checked Then

                lblLongWideForm.Visible = False
                cmbLongWideForm.Visible = False

            Else

                lblLongWideForm.Visible = FlgARM
                cmbLongWideForm.Visible = FlgARM

            End If

        End If

    End Sub

    ' Inizializza i valori iniziali per la copia dei dati delle variabili esterne e incremento degli indirizzi
    Private Sub InizializzaCopiaIncrementaVarExt(FlgCopiaVarExt As Boolean)

        ' True prepares a plain copy prompt. False prepares an increment prompt for the
        ' address-like fields.
        If FlgCopiaVarExt Then

            ImgBackRichiesta = 22
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1109)

        Else

            ImgBackRichiesta = 19
            frmRichiesta.lblRichiesta.Text = ResourcesLang(967)

        End If

        ' Default risposta copia variabile esterna
        frmRichiesta.txtRisposta.Text = "1"
        ' The answer is limited to 3 digits, so at most 999 consecutive variables are affected.
        frmRichiesta.txtRisposta.MaxLength = 3

        ' Salvo l'ID della variabile come base per la copia
        StartIdVar = dgvVariabiliEsterne.SelectedRows(0).Index

        frmRichiesta.ShowDialog()

    End Sub

    Private Sub btnSerVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnSerVarExtConsecutivi.Click

        frmRichiesta.Text = ResourcesLang(223)
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(0)

    End Sub

    Private Sub btnAddrVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnAddrVarExtConsecutivi.Click

        frmRichiesta.Text = ResourcesLang(224)
        InizializzaCopiaIncrementaVarExt(False)

        ' Richiesta salvataggio
        RichiestaNumVarExt(1)

    End Sub

    Private Sub btnOrigVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnOrigVarExtConsecutivi.Click

        frmRichiesta.Text = ResourcesLang(227)
        InizializzaCopiaIncrementaVarExt(False)

        ' Richiesta salvataggio
        RichiestaNumVarExt(2)

    End Sub

    Private Sub btnDestVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnDestVarExtConsecutivi.Click

        frmRichiesta.Text = ResourcesLang(225)
        InizializzaCopiaIncrementaVarExt(False)

        ' Richiesta salvataggio
        RichiestaNumVarExt(3)

    End Sub

    Private Sub btnDimVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnDimVarExtConsecutivi.Click

        ' Solo copia dati

        frmRichiesta.Text = ResourcesLang(228)
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(4)

    End Sub

    Private Sub btnPosVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnPosVarExtConsecutivi.Click

        ' Solo copia dati

        frmRichiesta.Text = lblPosizione.Text
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(5)

    End Sub

    Private Sub btnPDOVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnPDOVarExtConsecutivi.Click

        ' Solo copia dati

        frmRichiesta.Text = lblNumPDO.Text
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(6)

    End Sub

    Private Sub btnSubIVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnSubIVarExtConsecutivi.Click

        frmRichiesta.Text = ResourcesLang(231)
        InizializzaCopiaIncrementaVarExt(False)

        ' Richiesta salvataggio
        RichiestaNumVarExt(7)

    End Sub

    Private Sub btnAttrVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnAttrVarExtConsecutivi.Click

        ' Solo copia dati
        frmRichiesta.Text = ResourcesLang(962)
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(8)

    End Sub

    Private Sub btnReadCMDConsecutivi_Click(sender As Object, e As EventArgs) Handles btnReadCMDConsecutivi.Click

        ' Solo copia dati
        frmRichiesta.Text = ResourcesLang(962)
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(10)

    End Sub

    Private Sub btnParVarExtConsecutivi_Click(sender As Object, e As EventArgs) Handles btnParVarExtConsecutivi.Click

        ' Solo copia dati
        frmRichiesta.Text = ResourcesLang(261)
        InizializzaCopiaIncrementaVarExt(True)

        ' Richiesta salvataggio
        RichiestaNumVarExt(9)

    End Sub

    ''' <summary>
    ''' IdRichiesta selects the field to propagate: 0 port, 1 node address, 2 origin, 3 destination,
    ''' 4 size, 5 position, 6 PDO number, 7 subindex, 8 PDO/SDO, 9 read/write type, 10 read command.
    ''' Codes 8 and 10 both write Attributo.
    ''' </summary>
    Public Sub RichiestaNumVarExt(IdRichiesta As Integer)

        Dim FlgSelAll As Integer
        Dim FlgSelAllEnd As Integer
        Dim NumVarExt As Integer

        Try

            ' An empty or zero answer means the request dialog was cancelled, and nothing changes.
            If Variabili_Costanti.Risposta = String.Empty Then Exit Sub

            ' Verifico la chiusura della finestra e ció che ho inserito
            If CInt(Variabili_Costanti.Risposta) = 0 Then Exit Sub

            ' Seleziono la riga corrente
            FlgSelAll = dgvVariabiliEsterne.CurrentCellAddress.Y

            ' Seleziono tutti i blocchi fino al numero richiesto
            FlgSelAllEnd = CInt(Variabili_Costanti.Risposta) - 1

            ' Setto il tipo di variabile selezionato
            For index As Integer = 0 To FlgSelAllEnd

                ' Visualizzo l'item selezionato
                NumVarExt = CInt(dgvVariabiliEsterne(0, dgvVariabiliEsterne.CurrentCellAddress.Y + index).Value) - 1

                ' The answer counts the current row as the first of the consecutive rows. Row
                ' index is added to the grid row, so the targets are the rows directly below the
                ' current one.
                Select Case IdRichiesta

                    Case 0

                        VariabiliEsterne(NumVarExt).Com = cmbSeriale.Text

                    Case 1

                        ' Node addresses are capped at 127 to match the 0 to 127 list. For
                        ' example, a start of 120 with Incremento 2 gives 130 at index 5, which is
                        ' stored as 127.
                        If CInt(cmbIndirizzo.Text) + (Incremento * index) < 128 Then

                            VariabiliEsterne(NumVarExt).NodeAddr = (CInt(cmbIndirizzo.Text) + (Incremento * index)).ToString

                        Else

                            VariabiliEsterne(NumVarExt).NodeAddr = "127"

                        End If

                    Case 2

                        ' Origin addresses are capped at 65535.
                        If CInt(txtIndOrigine.Text) + (Incremento * index) < 65535 Then

                            VariabiliEsterne(NumVarExt).OriginAddr = (CInt(txtIndOrigine.Text) + (Incremento * index)).ToString

                        Else

                            VariabiliEsterne(NumVarExt).OriginAddr = "65535"

                        End If

                    Case 3

                        ' The destination stays below NumDATA. Overflow stores NumDATA - 1.
                        If CInt(txtDataDestinazione.Text) + (Incremento * index) < NumDATA Then

                            VariabiliEsterne(NumVarExt).DataDest = (CInt(txtDataDestinazione.Text) + (Incremento * index)).ToString

                        Else

                            VariabiliEsterne(NumVarExt).DataDest = (NumDATA - 1).ToString

                        End If

                    Case 4

                        VariabiliEsterne(NumVarExt).DimVar = cmbDimensione.Text

                    Case 5

                        VariabiliEsterne(NumVarExt).PosData = cmbPosizione.Text

                    Case 6

                        VariabiliEsterne(NumVarExt).NumPDO = cmbNumPDO.Text

                    Case 7

                        ' Subindexes are capped at 255.
                        If CInt(txtSubIndiceVarExt.Text) + (Incremento * index) < 255 Then

                            VariabiliEsterne(NumVarExt).SubIndice = (CInt(txtSubIndiceVarExt.Text) + (Incremento * index)).ToString

                        Else

                            VariabiliEsterne(NumVarExt).SubIndice = "255"

                        End If

                    Case 8

                        ' CANOPEN Gestione SDO 
                        VariabiliEsterne(NumVarExt).Attributo = rbPDO.Checked

                    Case 9

                        ' Copio il tipo di Variabile
                        VariabiliEsterne(NumVarExt).RD_WR_Continua = TrovaParametroSelezionato()

                    Case 10

                        ' Copio il comando di lettura
                        VariabiliEsterne(NumVarExt).Attributo = rb0x03.Checked

                End Select

            Next

            ' Effettuo il salvataggio 
            EseguiSalvataggioVarEsterna(IdSelItem(0))

            ' Aggiorna la lista delle variabili
            AggiornaListaVariabili(True)

            ' Riseleziona l'item deselezionato dopo l'aggiornamento della lista variabili
            SelectThisVarExt(FlgSelAll)

        Catch ex As Exception

            Windows.Forms.MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()

        End Try

    End Sub

    Private Sub cmbDimensione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDimensione.SelectedIndexChanged

        ' Visualizza il testo di Help del NumDataRead selezionato
        VisualizzazioneNumDataRead()

        ' Visualizza i dati aggiornati
        AggiornaViewVarExt()

    End Sub

    Private Sub rbInizializzazione_CheckedChanged(sender As Object, e As EventArgs) Handles rbInizializzazione.CheckedChanged

        ' Setto i testi in base alla tipologia di variabile
        If Not rbInizializzazione.Checked Then

            ' Variabile Dati
            lblDataDestinazione.Text = ResourcesLang(225) & " :"
            ' The maximum is parsed from the text after the last "DATA" plus one separator
            ' character. For example, "DATA 500" gives 500. A destination above it is lowered to
            ' it.
            lblData.Text = "DATA"

            ' E carico il dato max possibile della linea di comando impostata 
            MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))

            ' Aggiorno destinazione
            If Convert.ToInt32(txtDataDestinazione.Text) > MaxValueText Then txtDataDestinazione.Text = MaxValueText.ToString

        Else

            ' Variabile Valori
            lblDataDestinazione.Text = ResourcesLang(1396) & " :"
            lblData.Text = "Val."

        End If

    End Sub

#End Region

    Private Sub chkFiltraBitVar_CheckedChanged(sender As Object, e As EventArgs) Handles chkFiltraBitVar.CheckedChanged

        ' Filter toggles raised while loading are ignored, because the load sets the view itself.
        If FlgOnLoad Then Exit Sub

        ' *** Gestione soluzione per visualizzazione dati letto da Variabile BIT su porta Seriale ***

        ' Visualizza il testo di Help del NumDataRead selezionato
        VisualizzazioneNumDataRead()

        ' Visualizza i dati aggiornati
        AggiornaViewVarExt()

    End Sub

End Class
