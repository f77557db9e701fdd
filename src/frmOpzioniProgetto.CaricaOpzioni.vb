' Fills the project options form from the current terminal configuration and keeps the per-item
' timer, counter and input-filter types in step as the user browses them. CaricaOpzioniProgetto
' first copies Terminale into TmpTerm and the expansions into TmpExpa. It then writes Terminale's
' values into the controls tab by tab, showing or hiding them by microprocessor, PLC mode, CANopen
' and display type. A few out-of-range values are corrected on Terminale itself, after TmpTerm has
' been built. The selection handlers read and write TmpTerm only, so type edits stay in the copy;
' any exception while loading shows a message, clears FlgOK and closes the form.
Option Compare Text
Imports System.Drawing.Drawing2D
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma
Imports LogicPaint.StringheLingua
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
	Inherits KryptonForm


#Region " Caricamento delle Combobox "

	''' <summary>Carica tutte le opzioni relative al progetto corrente</summary>
	Private Sub CaricaOpzioniProgetto()
		' Shared loop index, reused for the expansion copy, the six serial ports, the start-page
		' list and the expansion-count list.
		Dim i As Integer

		Try
			' The handlers in the timer/counter/filter region read and write this copy, never
			' Terminale, so browsing and editing types does not touch the live configuration.
			TmpTerm = New StrutturaTerminale(Terminale)
			TmpExpa = New List(Of StrutturaEspansioni)
			'prima copio i dati relativi alle espansioni perchè mi servono nel caricamento degli input
			TmpExpa.Clear()
			' The copy keeps the same count and order as Espansioni, so index i refers to the same
			' expansion in both lists; only type, enable flag and analog data are carried over.
			For i = 0 To Espansioni.Count - 1
				TmpExpa.Add(New StrutturaEspansioni())
				TmpExpa(i).TypeExpa = Espansioni(i).TypeExpa
				TmpExpa(i).EnaExpa = Espansioni(i).EnaExpa
				TmpExpa(i).DataAnalog = Espansioni(i).DataAnalog
			Next

			' Inside this block, assignments through the leading dot change the live Terminale,
			' not TmpTerm.
			With Terminale
				'se apro la scheda multiprotocollo
				'visualizzo il checkbutton con la descrizione relativa al tipo di canale
				'su cui è aperta la scheda
				CheckButtonGenerale.Visible = True
				' CAN tabs need CanOpen and a microprocessor equal to "M91"; with Option Compare
				' Text this equality ignores case.
				CheckButtonNodiCAN.Visible = Terminale.CanOpen AndAlso Terminale.Microprocessore = "M91"
				CheckButtonConfCAN.Visible = Terminale.CanOpen AndAlso Terminale.Microprocessore = "M91"
                ' Serial and external-variable tabs exist only when VERSIONE_PROGRAMMA is 0;
                ' external variables also need a PLC with interpreted ladder.
                CheckButtonSeriali.Visible = VERSIONE_PROGRAMMA = 0
				CheckButtonVarEsterne.Visible = (VERSIONE_PROGRAMMA = 0) AndAlso (Terminale.Plc AndAlso Terminale.LadderInterpretato)

				'Scheda 0 generale
				'---------------------
				btnAnnulla.Enabled = Not FlgNewPrj
				txtDescrizioneProgetto.Text = .Descrizione
				txtTimePaginaIniziale.Text = .TimePaginaIniz.ToString
				txtComDelay.Text = .ComDelay.ToString
				txtTermIniDelay.Text = .ModeTermIniDelay.ToString
				txtRxDelay485.Text = .RxDelay485.ToString
				'leggo lo stato della user interrupt inhibit
				If .UserIntInibit >= 32768 Then .UserIntInibit = 0
				rbUserIntIni_Fisso.Checked = True
				txtUserIntInibit.Text = .UserIntInibit.ToString
				View_UserIntInibit()
				txtEnco0Inibit.Text = .Enco_0_Inibit.ToString
				txtTimerIntTime.Text = .TimerIntTime.ToString
				txtTimePWD.Text = .TimePWD
				txtLocalAlarmAddr.Text = .LocalAlarmAddr
				txtIniWrEnable.Text = .IniWrDataEnable
				txtFinWrEnable.Text = .FinWrDataEnable


				'carica i checkbutton option
				'---------------------------
				chkMultiPLC.Checked = .MultiPlc
				chkPipeline.Checked = .Pipeline
				chkLocal.Checked = .Local
				chkEnaPWM.Checked = .EnaPWM
				chkPipeHex.Checked = .PipeHex
				chkShowVers.Checked = .ShowVersion
				chkStoricoAlr.Checked = .StoricoAllarmi
				chkPolarAD.Checked = .AD7730_Polar
				chkTimePID.Checked = .TimePID
				chkDisplayRemoto.Checked = .DisplayRemoto
				chkRemoteControl.Checked = .RemoteControl
				chkCambioPaginaProgressivo.Checked = .CambioPaginaProgressivo
				chkEnaEthernet.Checked = .EnaEthernet
				chkModemGPRS.Checked = .Ena_Modem_Telit

				'attivo o disattivo i tasti per l'allarmeZona
				If NumColors = 65536 Then
					chkAlarmKeys.Checked = .AlarmKeys
					chkAlarmKeys.Enabled = True
					chkAlarmKeys.Visible = True
				Else
					chkAlarmKeys.Checked = False
					chkAlarmKeys.Enabled = False
					chkAlarmKeys.Visible = False
				End If

                ' String.Contains is case-sensitive, unlike the = comparisons under Option Compare
                ' Text, so only names containing upper-case "ARM" get the input-filter option.
                If .Microprocessore.Contains("ARM") Then
                    chkUseFilter.Checked = .Ena_Inp_Filters
                    chkUseFilter.Enabled = True
                    chkUseFilter.Visible = True

                Else
                    chkUseFilter.Checked = False
                    chkUseFilter.Enabled = False
                    chkUseFilter.Visible = False


                End If

                chkClock.Checked = .Clock
                chkBeeper.Checked = .Beeper
                chkBeepAlarm.Checked = .BeepAlarm
                chkBeepEEprom.Checked = .BeepEEprom
                chkDAC.Checked = .Dac_Ena
                chkLedAlarm.Checked = .LedAlarm
                chkNumkey.Checked = .NumKey
                chkWr06.Checked = .WriteModeModbus
                chkBackAlr.Checked = .BackgroundAlarm
                chkEnaMotor0.Checked = .EnaMotorePasso(0)
                chkEnaMotor1.Checked = .EnaMotorePasso(1)

				lblNomeTerminale.Text = .Nome
				' Resource 104 is shown when Programmazione is True, otherwise resource 70.
				lblProgrammazione.Text = ResourcesLang(If(.Programmazione, 104, 70))
				lblTipoProgrammazione.Visible = .Plc
				lblProgrammazione.Visible = .Plc


				'carica la scheda 1
				'---------------------------
				cmbMainCOM.Items.Clear()
				'se è un programma PLC è prevista solo la porta interna
                If Not .Plc Then
                    cmbMainCOM.Items.AddRange(RiempiCombo(.Seriali))
                    If .Seriali.Contains("INTERNAL") Then
                        cmbMainCOM.Items.Remove("INTERNAL")
                    End If
                Else
                    cmbMainCOM.Items.Add("INTERNAL")
                    If .MainCom <> "INTERNAL" Then .MainCom = "INTERNAL"
                End If

                ' When no item matches MainCom, the selection stays at -1 and falls back to the
                ' first port.
                cmbMainCOM.Text = .MainCom
                If cmbMainCOM.SelectedIndex < 0 Then cmbMainCOM.SelectedIndex = 0

                ' TCiclo is used directly as an index, so it must lie within the combo's preset
                ' items.
                cmbTCiclo.SelectedIndex = .TCiclo

                'Selezione set caratteri
                cmbSetCaratteri.Items.Clear()
                cmbSetCaratteri.Items.Add(ResourcesLang(80)) 'Set Base
                cmbSetCaratteri.Items.Add(ResourcesLang(81)) 'Set Avanzato
                ' And binds tighter than Or, so a colour display alone, or an ARM micro with a
                ' "GRAPHIC" display, forces the advanced set (index 1) and locks the combo.
                If .DisplayColori = True Or (.Microprocessore.Contains("ARM") And .Display.ToUpper = "GRAPHIC") Then
                    If .SetCaratteri <> 1 Then .SetCaratteri = 1
                    cmbSetCaratteri.Enabled = False
                Else
                    cmbSetCaratteri.Enabled = True
                End If

				cmbSetCaratteri.SelectedIndex = .SetCaratteri

				'cerca se esiste una porta seriale libera per disporre il MODEM
                cmbModem.Items.Clear()
				cmbTipoModem.Items.Clear()
				' "No Modem" is always item 0; COM_0 and COM_1 are added only for PLC projects
				' that have them.
				cmbModem.Items.Add("No Modem")
				If (.Plc) Then
                    If (.Seriali.Contains("COM_0")) Then cmbModem.Items.Add("COM_0")
                    If (.Seriali.Contains("COM_1")) Then cmbModem.Items.Add("COM_1")
                    cmbTipoModem.Items.Add(ResourcesLang(199)) 'TRASPARENTE
                    cmbTipoModem.Items.Add("GSM")
                    ' Modem is stored as "port-type": "COM_1-GSM" gives type index 1 and port text
                    ' "COM_1"; any other text after the dash selects index 0 (transparent).
                    cmbTipoModem.SelectedIndex = If(.Modem.Substring(.Modem.IndexOf("-") + 1) = "GSM", 1, 0)
				End If
                ' A Modem value without "-" makes IndexOf return -1 and Substring throw, which the
                ' Catch turns into an error message and closes the form.
                cmbModem.Text = .Modem.Substring(0, .Modem.IndexOf("-"))

                'quantità timer e tipologia
                cmbTimer.Items.Clear()
				cmbTipoTimer.Items.Clear()
				cmbContatori.Items.Clear()
				cmbTipoContatori.Items.Clear()
				cmbFiltri.Items.Clear()
				cmbTipoFiltri.Items.Clear()

				PanelTimCntInp.Visible = .Plc

				If (.Plc) Then
					Dim id As Integer
					' Each timer item is its two-digit index plus " : symbol" when the operand
					' "TIM" & Separatore & that index exists with a non-empty Simbolico; id 3
					' gives "03" or "03 : name".
					For id = 0 To .SetTimer.Count - 1
						Dim NomeSimb As String = String.Empty
						If (IdOperandi.ContainsKey("TIM" & Separatore & id.ToString.PadLeft(2, "0"c))) Then
							If ElencoOperandi(IdOperandi("TIM" & Separatore & id.ToString.PadLeft(2, "0"c))).Simbolico <> String.Empty Then
								NomeSimb = " : " & ElencoOperandi(IdOperandi("TIM" & Separatore & id.ToString.PadLeft(2, "0"c))).Simbolico
							End If
						End If
						cmbTimer.Items.Add(Format(id, "00") & NomeSimb)
					Next
					cmbTipoTimer.Items.Add(ResourcesLang(147)) 'Eccitazione
					cmbTipoTimer.Items.Add(ResourcesLang(146)) 'Ritardo
					' One shot (index 2) and Toggle (index 3) exist only on ARM, so types 2 and 3
					' can only be shown there.
					If .Microprocessore.Contains("ARM") Then
						cmbTipoTimer.Items.Add(ResourcesLang(1340)) 'One shot
						cmbTipoTimer.Items.Add("Toggle")
					End If

					' The combo is empty after Clear, so this fires cmbTimer_SelectedIndexChanged,
					' which reads TmpTerm; the Select below then sets the type again from
					' Terminale and fires cmbTipoTimer_SelectedIndexChanged, which writes back
					' into TmpTerm.
					cmbTimer.SelectedIndex = 0
					' Stored code to combo index: 1→0 (Eccitazione), 0→1 (Ritardo), 2→2, anything
					' else→3, the inverse of cmbTipoTimer_SelectedIndexChanged. An empty SetTimer
					' makes Item(0) throw into the Catch.
					Select Case .SetTimer.Item(0)
						Case 0
							cmbTipoTimer.SelectedIndex = 1
						Case 1
							cmbTipoTimer.SelectedIndex = 0
						Case 2
							cmbTipoTimer.SelectedIndex = 2
						Case Else
							cmbTipoTimer.SelectedIndex = 3
					End Select
					'quantità contatori e tipologia
					For id = 0 To .SetCounter.Count - 1
						Dim NomeSimb As String = String.Empty
						If (IdOperandi.ContainsKey("CNT" & Separatore & id.ToString.PadLeft(2, "0"c))) Then
							If ElencoOperandi(IdOperandi("CNT" & Separatore & id.ToString.PadLeft(2, "0"c))).Simbolico <> String.Empty Then
								NomeSimb = " : " & ElencoOperandi(IdOperandi("CNT" & Separatore & id.ToString.PadLeft(2, "0"c))).Simbolico
							End If
						End If
						cmbContatori.Items.Add(Format(id, "00") & NomeSimb)
					Next
					cmbTipoContatori.Items.Add(ResourcesLang(148)) 'Ascendente
					cmbTipoContatori.Items.Add(ResourcesLang(149)) 'Discendente
					cmbContatori.SelectedIndex = 0
					' True (ascending) maps to index 0 and False to 1; setting it fires the
					' counter-type handler, which stores the same value in TmpTerm.
					cmbTipoContatori.SelectedIndex = If(.SetCounter.Item(0) = True, 0, 1)
					'quantità e tipologia filtri su Ingressi
					For id = 0 To .SetFiltri.Count - 1
						Dim NomeSimb As String = String.Empty
						If (IdOperandi.ContainsKey("INP" & Separatore & id.ToString.PadLeft(2, "0"c))) Then
							If ElencoOperandi(IdOperandi("INP" & Separatore & id.ToString.PadLeft(2, "0"c))).Simbolico <> String.Empty Then
								NomeSimb = " : " & ElencoOperandi(IdOperandi("INP" & Separatore & id.ToString.PadLeft(2, "0"c))).Simbolico
							End If
						End If
						cmbFiltri.Items.Add(Format(id, "00") & NomeSimb)
					Next

					' Items 1 to 16 sit at indices 0 to 15, and SetFiltri stores the index, so a
					' stored 0 shows filter value 1.
					For j As Integer = 1 To 16
						cmbTipoFiltri.Items.Add(j)
					Next
					'carica i valori del filtro
					If cmbFiltri.Items.Count > 0 Then
						cmbFiltri.SelectedIndex = 0
						cmbTipoFiltri.SelectedIndex = .SetFiltri.Item(0)
					End If
				End If

				'parte com per i protocolli delle seriali
				For i = 0 To 5
					Dim cmbProto() As KryptonComboBox = New KryptonComboBox(5) {cmbProtoCom0, cmbProtoCom1, cmbProtoCom2, cmbProtoCom3, cmbProtoCom4, cmbProtoCom5}
					Dim lblCom() As KryptonLabel = New KryptonLabel(5) {lblCOM0, lblCOM1, lblCOM2, lblCOM3, lblCOM4, lblCOM5}

					cmbProto(i).Items.Clear()
					cmbProto(i).Items.AddRange(RiempiCombo(.Protocolli(i)))
					' FlgModify is raised only while the stored protocol and its fallback are
					' selected, and lowered before LeggiValoriProtocollo runs.
					FlgModify = True
					cmbProto(i).Text = .SerialiSet(i).Protocollo
					' A stored protocol that is not in the port's list falls back to the first one
					' available.
					If cmbProto(i).SelectedIndex < 0 Then cmbProto(i).SelectedIndex = 0 'riparte col primo protocollo disponibile
					FlgModify = False

                    ' The combo's Tag holds the number passed to LeggiValoriProtocollo, with False
                    ' as its second argument.
                    LeggiValoriProtocollo(CInt(cmbProto(i).Tag), False)

                    cmbProto(i).Enabled = True
                    ' Combos are always enabled but only shown, with their labels, when Seriali
                    ' contains "COM_" plus the port index.
                    cmbProto(i).Visible = .Seriali.Contains("COM_" & i.ToString)
                    lblCom(i).Visible = .Seriali.Contains("COM_" & i.ToString)
                Next


                chkMultiPort.Checked = .MultiPort
                AggiornaMultiPort()


                'Dimensione seriali LOCALE e REMOTO
                cmbDimensione.Items.Clear()
                ' The two platforms give different lists and positions: ARM offers word, long,
                ' five float and four double widths; others offer byte, word, long, DOUBLE_WIDE
                ' (CANopen only) and float. No item is selected here.
                If .Microprocessore.Contains("ARM") Then
                    cmbDimensione.Items.Add("WORD_WIDE")
                    cmbDimensione.Items.Add("LONG_WIDE")
                    cmbDimensione.Items.Add("FLOAT_1_WIDE")
                    cmbDimensione.Items.Add("FLOAT_2_WIDE")
                    cmbDimensione.Items.Add("FLOAT_3_WIDE")
                    cmbDimensione.Items.Add("FLOAT_4_WIDE")
                    cmbDimensione.Items.Add("FLOAT_5_WIDE")
                    cmbDimensione.Items.Add("DOUBLE_1_WIDE")
                    cmbDimensione.Items.Add("DOUBLE_2_WIDE")
                    cmbDimensione.Items.Add("DOUBLE_3_WIDE")
                    cmbDimensione.Items.Add("DOUBLE_4_WIDE")
                Else
                    cmbDimensione.Items.Add("BYTE_WIDE")
                    cmbDimensione.Items.Add("WORD_WIDE")
                    cmbDimensione.Items.Add("LONG_WIDE")
					If .CanOpen Then cmbDimensione.Items.Add("DOUBLE_WIDE")
					cmbDimensione.Items.Add("FLOAT_WIDE")
				End If

                'visualizzo o meno le opzioni di eth
                lblETH.Visible = .Microprocessore.Contains("ARM") AndAlso .Opzioni(18)
                cmbProtoETH.Visible = .Microprocessore.Contains("ARM") AndAlso .Opzioni(18)
                lblTimeResetEth.Visible = .Microprocessore.Contains("ARM") AndAlso .Opzioni(18)
                txtTimeResetEth.Visible = .Microprocessore.Contains("ARM") AndAlso .Opzioni(18)
                lblUdmTimeResetEth.Visible = .Microprocessore.Contains("ARM") AndAlso .Opzioni(18)

                'opzioni can open se attivato
                Dim canVisible As Boolean = (.CanOpen AndAlso .Microprocessore = "M91")
                lblCAN.Visible = canVisible
				cmbProtoCan.Visible = canVisible
				cmbBaudRateCan.Visible = canVisible
				lblInfoCAN.Visible = canVisible

				' The CAN external-variable timer controls are always hidden here, though
				' txtTimVarExtCAN is still filled further down.
				lblTimVarExtCAN.Visible = False
				txtTimVarExtCAN.Visible = False
				lblUDMTimVarExtCAN.Visible = False

                ' CAN lists are filled whenever CanOpen is set, even when the controls stay hidden
                ' on a non-M91 micro; a stored value not in a list leaves that list unselected.
                If .CanOpen Then
                    cmbProtoCan.Items.Clear()
                    cmbProtoCan.Items.AddRange(RiempiCombo(.ElencoProtoCan))
                    cmbBaudRateCan.Items.Clear()
                    cmbBaudRateCan.Items.AddRange(RiempiCombo(.ElencoBaudCan))

                    cmbProtoCan.SelectedItem = .ProtoCan
                    cmbBaudRateCan.SelectedItem = .BaudCan
                End If

                ' If ProtoETH is neither listed protocol, KER_SLAVE (index 0) is selected.
                If .Microprocessore.Contains("ARM") AndAlso .Opzioni(18) Then
                    cmbProtoETH.Items.Clear()
                    cmbProtoETH.Items.Add("KER_SLAVE")
                    cmbProtoETH.Items.Add("TCP_SLAVE")
                    cmbProtoETH.SelectedItem = .ProtoETH
                    If cmbProtoETH.SelectedIndex < 0 Then cmbProtoETH.SelectedIndex = 0
                End If

                ' With Display "NONE", alarm scroll and start page are left as they are. id is the
                ' last page index: three text pages give items "0" to "2", and a stored Ini_Page
                ' of 5 is reset to 0; no pages still gives one item "0".
                If .Display <> "NONE" Then
                    cmbAlarmScroll.SelectedIndex = .All_Scroll
                    cmbPaginaIniziale.Items.Clear()
                    Dim id As Integer
                    If .Display = "TEXT" Then
                        id = If(PaginaText Is Nothing, 0, PaginaText.Count - 1)
                    Else
                        id = If(PaginaGraph Is Nothing, 0, PaginaGraph.Count - 1)
                    End If
                    If id < 0 Then id = 0 'ci sarà almeno una pagina da selezionare
                    For i = 0 To id
                        cmbPaginaIniziale.Items.Add(i.ToString)
                    Next
                    If .Ini_Page > id Then .Ini_Page = 0
                    cmbPaginaIniziale.SelectedIndex = .Ini_Page
                End If

                ' Items run from 0 to NumExpa, one more than NumExpa; .Espansioni is the selected
                ' count, and configuration is enabled only above 0.
                Dim numExpa As Integer = .NumExpa
                cmbNumEspansioni.Items.Clear()
                For i = 0 To numExpa
                    cmbNumEspansioni.Items.Add(i.ToString)
                Next
                cmbNumEspansioni.SelectedIndex = .Espansioni
                btnConfigEspansioni.Enabled = If(cmbNumEspansioni.SelectedIndex > 0, True, False)

                'carica la scheda 2
                txtPlc0Start0.Text = .Pipe_0(0)
                txtPlc0Start1.Text = .Pipe_0(1)
                txtNumber0.Text = .Pipe_0(2)
                txtTimer0.Text = .Pipe_0(3)

                txtPlc1Start0.Text = .Pipe_1(0)
                txtPlc1Start1.Text = .Pipe_1(1)
                txtNumber1.Text = .Pipe_1(2)
                txtTimer1.Text = .Pipe_1(3)

                'caricamento dati relativi al can open
                txtCANGuardTime.Text = .Guard_Time
                txtCANLifeTime.Text = .Life_Time
                txtCANSyncNum.Text = .Sync_Num
                txtCANTimeMonitor.Text = .Time_Monitor
                txtCANTimeUpdateOut.Text = .Time_Update

                ' Versione_D and Micro36109 terminals use one shared field taken from index 0;
                ' others have one field per port plus one for CAN.
                If .Versione_D Or .Micro36109 Then
                    txtCOMTimeRecovery.Text = .Com_T_Recover(0)
                Else
                    'riprende dalla pipe la variabile time recovery
                    txtCOM0TimeRec.Text = .Com_T_Recover(0)
                    txtCOM1TimeRec.Text = .Com_T_Recover(1)
                    txtCOM2TimeRec.Text = .Com_T_Recover(2)
                    txtCOM3TimeRec.Text = .Com_T_Recover(3)
                    txtCOM4TimeRec.Text = .Com_T_Recover(4)
                    txtCOM5TimeRec.Text = .Com_T_Recover(5)
                    txtCANTimeRecovery.Text = .Can_T_Recover
                End If

                ' Same split for external-variable timers; on other terminals index 6 is the CAN
                ' channel.
                If .Versione_D Or .Micro36109 Then
                    txtTimerVarExt.Text = .TimerVarExtCOM(0)
                Else
                    txtTimVarExtCOM0.Text = .TimerVarExtCOM(0)
                    txtTimVarExtCOM1.Text = .TimerVarExtCOM(1)
                    txtTimVarExtCOM2.Text = .TimerVarExtCOM(2)
                    txtTimVarExtCOM3.Text = .TimerVarExtCOM(3)
                    txtTimVarExtCOM4.Text = .TimerVarExtCOM(4)
                    txtTimVarExtCOM5.Text = .TimerVarExtCOM(5)
                    txtTimVarExtCAN.Text = .TimerVarExtCOM(6)
                End If

                txtCOM0MasterDelay.Text = .Master_Delay(0)
                txtCOM1MasterDelay.Text = .Master_Delay(1)
                txtCOM2MasterDelay.Text = .Master_Delay(2)
                txtCOM3MasterDelay.Text = .Master_Delay(3)
                txtCOM4MasterDelay.Text = .Master_Delay(4)
                txtCOM5MasterDelay.Text = .Master_Delay(5)

                txtCOM0SlaveDelay.Text = .Slave_Delay(0)
                txtCOM1SlaveDelay.Text = .Slave_Delay(1)
                txtCOM2SlaveDelay.Text = .Slave_Delay(2)
                txtCOM3SlaveDelay.Text = .Slave_Delay(3)
                txtCOM4SlaveDelay.Text = .Slave_Delay(4)
                txtCOM5SlaveDelay.Text = .Slave_Delay(5)


                txtIPAddr0.Text = .IP_Addr(0)
				txtIPAddr1.Text = .IP_Addr(1)
				txtIPAddr2.Text = .IP_Addr(2)
				txtIPAddr3.Text = .IP_Addr(3)
				txtPorta.Text = .IP_Port

				txtTimeResetEth.Text = .TimeResetEth

                ' KS_552 selects its radio button; otherwise KS_551 is selected, so one of the two
                ' is always checked.
                If .KS_552 Then
                    rbKS_552.Checked = True
                Else
                    rbKS_551.Checked = True
                End If

                'carica gli elenchi Campi Analogici, GrAnalogici, GrCommand e allarmi
				IdSelItem(0) = -1
				IdSelItem(1) = -1
				IdSelItem(2) = -1
				AggiornaListaVariabili(True)
				AggiornaListaVariabili(False)

				'carica l'elenco nodi
				AggiornaElencoNodi()

				' Node details are shown only when nodes exist and the refreshed grid has exactly
				' one selected row.
				If NodiCAN.Count > 0 AndAlso dgvNodi.SelectedRows.Count = 1 Then
					CaricaDatiNodo()
				Else
					NascondiDatiNodo()
				End If

			End With

		Catch ex As Exception
			' A load error is reported with caption resource 112, marks the dialog as not OK and
			' closes it.
			MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
			FlgOK = False
			Me.Close()
		End Try


	End Sub

#End Region '-----------------------------------------------------------------------------------------------

#Region " Caratteristiche Timer/Counter/Filtri"

	Private Sub cmbTimer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTimer.SelectedIndexChanged
        ' Without interpreted ladder, timers from index 32 up are fixed to Eccitazione and locked;
        ' that selection fires cmbTipoTimer_SelectedIndexChanged, which stores code 1 for the
        ' timer in TmpTerm. And evaluates both operands.
        If Not Terminale.LadderInterpretato And cmbTimer.SelectedIndex >= 32 Then
            cmbTipoTimer.SelectedIndex = 0
            cmbTipoTimer.Enabled = False
        Else
            ' Reading TmpTerm means a type changed earlier in this session reappears when its
            ' timer is selected again.
            Select Case TmpTerm.SetTimer.Item(cmbTimer.SelectedIndex)
                Case 0
                    cmbTipoTimer.SelectedIndex = 1
                Case 1
                    cmbTipoTimer.SelectedIndex = 0
                Case 2
                    cmbTipoTimer.SelectedIndex = 2
                Case Else
                    cmbTipoTimer.SelectedIndex = 3
            End Select
            cmbTipoTimer.Enabled = True
		End If
    End Sub
    Private Sub cmbContatori_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbContatori.SelectedIndexChanged
		' True (ascending) shows index 0, False shows index 1.
		cmbTipoContatori.SelectedIndex = If(TmpTerm.SetCounter.Item(cmbContatori.SelectedIndex), 0, 1)
	End Sub


	Private Sub cmbFiltri_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFiltri.SelectedIndexChanged
		' The stored filter value is the combo index itself, so it must lie between 0 and 15.
		cmbTipoFiltri.SelectedIndex = TmpTerm.SetFiltri.Item(cmbFiltri.SelectedIndex)
	End Sub

	''' <summary>
	''' Writes into TmpTerm for the timer selected in cmbTimer, mapping index 0→1, 1→0, 2→2 and
	''' others→3.
	''' </summary>
	Private Sub cmbTipoTimer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoTimer.SelectedIndexChanged
		Select Case cmbTipoTimer.SelectedIndex
			Case 0 'Eccitazione
				TmpTerm.SetTimer.Item(cmbTimer.SelectedIndex) = 1
			Case 1  'Ritardo
				TmpTerm.SetTimer.Item(cmbTimer.SelectedIndex) = 0
			Case 2 'OneShot
				TmpTerm.SetTimer.Item(cmbTimer.SelectedIndex) = 2
			Case Else 'Toggle
				TmpTerm.SetTimer.Item(cmbTimer.SelectedIndex) = 3
		End Select
	End Sub

    ''' <summary>
    ''' Index 0 (Ascendente) stores True and any other index stores False for the selected counter.
    ''' </summary>
    Private Sub cmbTipoContatori_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoContatori.SelectedIndexChanged
        TmpTerm.SetCounter.Item(cmbContatori.SelectedIndex) = If(cmbTipoContatori.SelectedIndex = 0, True, False)
    End Sub

#End Region '-----------------------------------------------------------------------------------------------


End Class
