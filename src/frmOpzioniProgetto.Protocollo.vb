' Loads each serial port's protocol parameters from Resources\Protocolli.cfg into six parallel
' sets of per-port controls, and copies every later edit back into TmpTerm.SerialiSet, using the
' control's Tag as the port index. Changing a port's protocol stores the new name and reloads that
' port's lists with the file's defaults; the other handlers copy single values. Once
' SetupEventHandlers has run, text boxes in the main group boxes select all on focus and accept
' only digit and editing keys. The expansion-count combo resizes TmpExpa to match. Option Compare
' Text makes every = and <> between strings here ignore case, including section and key names read
' from the file.
Option Compare Text
Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Procedura Combo Tipo Filtri"

    ''' <summary>
    ''' Stores the chosen filter type in the TmpTerm.SetFiltri slot of whichever filter cmbFiltri
    ''' currently shows. With no item selected in cmbFiltri, the index passed is -1.
    ''' </summary>
    Private Sub cmbTipoFiltri_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoFiltri.SelectedIndexChanged
        TmpTerm.SetFiltri(cmbFiltri.SelectedIndex) = cmbTipoFiltri.SelectedIndex
    End Sub

#End Region

#Region "Procedura riempimento combo porte seriali"

    ''' <summary>
    ''' The file is read as a three-state scan. Stato 0 skips lines until a "[name]" header matches
    ''' the port's protocol text. Stato 1 handles key=value lines. STOPS sets Stato 2 and ends the
    ''' loop. Reading therefore continues through later lines until a STOPS key or the end of the
    ''' file. With FlgDefault True the file's defaults are shown; otherwise the values saved in
    ''' Terminale.SerialiSet(PortaCom) are shown.
    ''' </summary>
    Private Sub LeggiValoriProtocollo(ByVal PortaCom As Integer, ByVal FlgDefault As Boolean)
        Dim Stato As Byte
        Dim StreamFile As System.IO.StreamReader
        ' Each array maps a port index to that port's control, so PortaCom must lie in 0..5.
        Dim CmbProtocolli As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbProtoCom0, cmbProtoCom1, cmbProtoCom2, cmbProtoCom3, cmbProtoCom4, cmbProtoCom5}
        Dim CmbBaud As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbBaudRateCom0, cmbBaudRateCom1, cmbBaudRateCom2, cmbBaudRateCom3, cmbBaudRateCom4, cmbBaudRateCom5}
        Dim CmbParita As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbParitaCom0, cmbParitaCom1, cmbParitaCom2, cmbParitaCom3, cmbParitaCom4, cmbParitaCom5}
        Dim CmbBit As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbBitCom0, cmbBitCom1, cmbBitCom2, cmbBitCom3, cmbBitCom4, cmbBitCom5}
        Dim CmbStop As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbStopCom0, cmbStopCom1, cmbStopCom2, cmbStopCom3, cmbStopCom4, cmbStopCom5}
        Dim CmbPLCADDR As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbPlcAddrCom0, cmbPlcAddrCom1, cmbPlcAddrCom2, cmbPlcAddrCom3, cmbPlcAddrCom4, cmbPlcAddrCom5}
        Dim CmbVTADDR As ComponentFactory.Krypton.Toolkit.KryptonComboBox() = New ComponentFactory.Krypton.Toolkit.KryptonComboBox(5) {cmbVTAddrCom0, cmbVTAddrCom1, cmbVTAddrCom2, cmbVTAddrCom3, cmbVTAddrCom4, cmbVTAddrCom5}
        Dim TxtPLCAREA As ComponentFactory.Krypton.Toolkit.KryptonTextBox() = New ComponentFactory.Krypton.Toolkit.KryptonTextBox(5) {txtPlcAreaCom0, txtPlcAreaCom1, txtPlcAreaCom2, txtPlcAreaCom3, txtPlcAreaCom4, txtPlcAreaCom5}
        Dim TxtNRPLC As ComponentFactory.Krypton.Toolkit.KryptonTextBox() = New ComponentFactory.Krypton.Toolkit.KryptonTextBox(5) {txtNrPlcCom0, txtNrPlcCom1, txtNrPlcCom2, txtNrPlcCom3, txtNrPlcCom4, txtNrPlcCom5}
        Stato = 0
        ' When the protocol is NO_PROTO, every parameter control of the port is hidden. Otherwise
        ' all of them are shown, and the lines below may hide some again.
        CmbBaud(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        CmbParita(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        CmbBit(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        CmbStop(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        CmbPLCADDR(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        CmbVTADDR(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        TxtPLCAREA(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"
        TxtNRPLC(PortaCom).Visible = CmbProtocolli(PortaCom).Text <> "NO_PROTO"

        ' NO_PROTO needs nothing from the file. The port's old list items are left in place,
        ' because the clearing below is skipped.
        If CmbProtocolli(PortaCom).Text = "NO_PROTO" Then Exit Sub
        ' When Terminale.Plc is set, the PLC address is hidden again, overriding the visibility
        ' set above.
        lblPlcAddr.Visible = Not Terminale.Plc
        CmbPLCADDR(PortaCom).Visible = Not Terminale.Plc
        ' With option 13 set and not in PLC-terminal mode, the VT address and Nr PLC fields are
        ' always shown, whatever Terminale.Plc is, and are relabelled for key addressing.
        If (Terminale.Opzioni(13) And Not Terminale.ModePLCTerm) Then
            CmbVTADDR(PortaCom).Visible = True
            TxtNRPLC(PortaCom).Visible = True
            lblVtAddr.Visible = True
            lblNrPlc.Visible = True
            lblVtAddr.Text = "Key Plc Node"
            lblNrPlc.Text = "Key Addr"
        Else
            CmbVTADDR(PortaCom).Visible = Not Terminale.Plc
            TxtNRPLC(PortaCom).Visible = Not Terminale.Plc
            lblVtAddr.Visible = Not Terminale.Plc
            lblNrPlc.Visible = Not Terminale.Plc
            lblVtAddr.Text = "Term Addr"
            lblNrPlc.Text = "Nr. PLC"
        End If

        ' Se il file non esiste chiude la finestra

        If Not System.IO.File.Exists(WorkDirectory & "\Resources\Protocolli.cfg") Then
            ' A missing file gets the same outcome as a parse error below: a message, FlgOK
            ' cleared, and the form closed.
            MessageBox.Show(ResourcesLang(109) & WorkDirectory & "\Resources\Protocolli.cfg " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
            Exit Sub
        End If
        ' The reader is closed on both paths, at the end of the Try and in the Catch.
        StreamFile = New System.IO.StreamReader(WorkDirectory & "\Resources\Protocolli.cfg", System.Text.Encoding.UTF8)
        Try
            ' The lists are reset first so that values from the port's previous protocol do not
            ' remain. Var_Area stays "None" unless the section has a VAR_AREA key.
            Var_Area(PortaCom) = "None"
            CmbBaud(PortaCom).Items.Clear()
            CmbParita(PortaCom).Items.Clear()
            CmbBit(PortaCom).Items.Clear()
            CmbStop(PortaCom).Items.Clear()
            CmbPLCADDR(PortaCom).Items.Clear()
            CmbVTADDR(PortaCom).Items.Clear()

            While Not StreamFile.EndOfStream And Stato < 2
                Dim LineaAttuale As String = StreamFile.ReadLine
                Dim PuntoUguale As Integer
                Dim PuntoMinuscolo As Integer
                Dim LastVirgola As Integer
                Dim KeyString As String
                Dim IndexP1 As Integer
                Dim IndexP2 As Integer
                Dim DefPLCADDR As String
                Dim IndexV1 As Integer
                Dim IndexV2 As Integer
                Dim DefVTADDR As String
                Dim DefTerm As Integer
                Dim ValFin As Integer
                Dim ValIniz As Integer
                Dim j As Integer
                ' Empty lines are skipped. The state tests below would fail on them, since
                ' Substring(0, 1) needs at least one character.
                If LineaAttuale.Length > 0 Then
                    Select Case Stato
                        Case 0
                            ' The header text between the first and last characters must equal the
                            ' protocol name. For example, "[SLAVE]" matches protocol SLAVE, and so
                            ' does "[slave]" because of text comparison.
                            If LineaAttuale.Substring(0, 1) = "[" AndAlso LineaAttuale.Substring(1, LineaAttuale.Length - 2) = CmbProtocolli(PortaCom).Text Then
                                Stato = 1
                            End If
                        Case 1
                            ' These positions drive every range parse below: the first "=", the
                            ' first "..", and the last ",". A line may use any of them.
                            PuntoUguale = LineaAttuale.IndexOf("=")
                            PuntoMinuscolo = LineaAttuale.IndexOf("..")
                            LastVirgola = LineaAttuale.LastIndexOf(",")

                            ' Lines with no "=", or with "=" as the first character, are ignored.
                            ' The uppercase key is then compared with the known names.
                            If PuntoUguale > 0 Then
                                KeyString = LineaAttuale.Substring(0, PuntoUguale).ToUpper
                                If KeyString = "VAR_AREA" Then
                                    Var_Area(PortaCom) = LineaAttuale.Substring(PuntoUguale + 1)
                                ElseIf KeyString = "VT_ADDR" Then
                                    ' The first VT address item depends on the microprocessor: "0"
                                    ' for ARM ones, "None" for the others. This uses
                                    ' String.Contains, which matches case exactly.
                                    If Terminale.Microprocessore.Contains("ARM") Then
                                        CmbVTADDR(PortaCom).Items.Add("0")
                                    Else
                                        CmbVTADDR(PortaCom).Items.Add("None")
                                    End If
                                    ' The range follows the first comma after "=". For
                                    ' "VT_ADDR=a,1..4,(2)": DefTerm=9, "..", is at 11, and the
                                    ' last comma is at 14. The range is therefore Substring(10,
                                    ' 1)="1" to Substring(13, 1)="4". The items become None/0, 1,
                                    ' 2, 3, 4. A line with no "..", or with no comma after the
                                    ' range, throws here and ends in the Catch below.
                                    DefTerm = LineaAttuale.IndexOf(",", PuntoUguale)
                                    If DefTerm >= 0 Then
                                        ValFin = Convert.ToInt32(LineaAttuale.Substring(DefTerm + 1, PuntoMinuscolo - DefTerm - 1))
                                        ValIniz = Convert.ToInt32(LineaAttuale.Substring(PuntoMinuscolo + 2, LastVirgola - PuntoMinuscolo - 2))
                                        ' The items are added ascending and inclusive. A range
                                        ' whose first number exceeds the second adds nothing.
                                        For j = ValFin To ValIniz
                                            CmbVTADDR(PortaCom).Items.Add(j.ToString)
                                        Next
                                    End If
                                    ' The default is the text in the line's first parentheses, "2"
                                    ' in the example above, or "None" when there are none.
                                    IndexV1 = LineaAttuale.IndexOf("(")
                                    IndexV2 = LineaAttuale.IndexOf(")")
                                    If IndexV1 >= 0 AndAlso IndexV2 >= 0 Then
                                        DefVTADDR = LineaAttuale.Substring(IndexV1 + 1, IndexV2 - IndexV1 - 1)
                                    Else
                                        DefVTADDR = "None"
                                    End If
                                    CmbVTADDR(PortaCom).Text = If(FlgDefault, DefVTADDR, Terminale.SerialiSet(PortaCom).VtAddr)
                                    ' If the assigned text left no item selected, the first item
                                    ' ("0" or "None") is selected instead.
                                    If CmbVTADDR(PortaCom).SelectedIndex < 0 Then CmbVTADDR(PortaCom).SelectedIndex = 0
                                ElseIf KeyString = "PLC_ADDR" Then

                                    ' Se non c'è l'intervallo inserisce solo None

                                    If PuntoMinuscolo < 0 Then
                                        CmbPLCADDR(PortaCom).Items.Add("None")
                                        CmbPLCADDR(PortaCom).SelectedIndex = 0
                                    Else
                                        ' The range starts right after "=". For
                                        ' "PLC_ADDR=1..32,(1)": PuntoUguale=8, ".." is at 10, and
                                        ' the last comma is at 14. That gives Substring(9, 1)="1"
                                        ' to Substring(12, 2)="32", so items 1..32 are added with
                                        ' default "1".
                                        ValFin = Convert.ToInt32(LineaAttuale.Substring(PuntoUguale + 1, PuntoMinuscolo - PuntoUguale - 1))
                                        ValIniz = Convert.ToInt32(LineaAttuale.Substring(PuntoMinuscolo + 2, LastVirgola - PuntoMinuscolo - 2))
                                        For j = ValFin To ValIniz
                                            CmbPLCADDR(PortaCom).Items.Add(j.ToString)
                                        Next
                                        IndexP1 = LineaAttuale.IndexOf("(")
                                        IndexP2 = LineaAttuale.IndexOf(")")
                                        If IndexP1 >= 0 AndAlso IndexP2 >= 0 Then
                                            DefPLCADDR = LineaAttuale.Substring(IndexP1 + 1, IndexP2 - IndexP1 - 1)
                                        Else
                                            DefPLCADDR = "1"
                                        End If
                                        ' Unlike VT_ADDR, there is no fallback to the first item
                                        ' here, so a saved address outside the range leaves
                                        ' nothing selected.
                                        CmbPLCADDR(PortaCom).Text = If(FlgDefault, DefPLCADDR, Terminale.SerialiSet(PortaCom).PlcAddr)
                                    End If
                                ElseIf KeyString = "BAUD" Then
                                    ' With option 11 set, "0" is offered before the file's values.
                                    ' The same applies to parity below.
                                    If Terminale.Opzioni(11) Then CmbBaud(PortaCom).Items.Add("0")
                                    CmbBaud(PortaCom).Items.AddRange(RiempiCombo(LineaAttuale.Substring(PuntoUguale + 1)))
                                    CmbBaud(PortaCom).Text = If(FlgDefault, CmbBaud(PortaCom).Items(CmbBaud(PortaCom).Items.Count - 1).ToString.Substring(1, CmbBaud(PortaCom).Items(CmbBaud(PortaCom).Items.Count - 1).ToString.Length - 2), Terminale.SerialiSet(PortaCom).Baud)
                                    CmbBaud(PortaCom).Items.RemoveAt(CmbBaud(PortaCom).Items.Count - 1)
                                    ' Versione_D terminals never offer 115200, even if the file
                                    ' lists it.
                                    If Terminale.Versione_D Then
                                        If CmbBaud(PortaCom).Items.Contains("115200") Then CmbBaud(PortaCom).Items.Remove("115200")
                                    End If
                                    If NumColors = &H10000 AndAlso CmbProtocolli(PortaCom).Text = "SLAVE" Then
                                        CmbBaud(PortaCom).Items.Add("230400")
                                        CmbBaud(PortaCom).Items.Add("460800")
                                        If Not FlgDefault AndAlso (Terminale.SerialiSet(PortaCom).Baud = "230400" OrElse Terminale.SerialiSet(PortaCom).Baud = "460800") Then CmbBaud(PortaCom).Text = Terminale.SerialiSet(PortaCom).Baud
                                    End If
                                ElseIf KeyString = "PARITY" Then
                                    If Terminale.Opzioni(11) Then CmbParita(PortaCom).Items.Add("0")
                                    CmbParita(PortaCom).Items.AddRange(RiempiCombo(LineaAttuale.Substring(PuntoUguale + 1)))
                                    ' Same default-marker handling as BAUD: the last item sets the
                                    ' default and is then removed.
                                    CmbParita(PortaCom).Text = If(FlgDefault, CmbParita(PortaCom).Items(CmbParita(PortaCom).Items.Count - 1).ToString.Substring(1, CmbParita(PortaCom).Items(CmbParita(PortaCom).Items.Count - 1).ToString.Length - 2), Terminale.SerialiSet(PortaCom).Parita)
                                    CmbParita(PortaCom).Items.RemoveAt(CmbParita(PortaCom).Items.Count - 1)
                                ElseIf KeyString = "BITS" Then
                                    CmbBit(PortaCom).Items.AddRange(RiempiCombo(LineaAttuale.Substring(PuntoUguale + 1)))
                                    ' The BITS and STOPS lists use the same last-item default rule
                                    ' but get no "0" entry.
                                    CmbBit(PortaCom).Text = If(FlgDefault, CmbBit(PortaCom).Items(CmbBit(PortaCom).Items.Count - 1).ToString.Substring(1, CmbBit(PortaCom).Items(CmbBit(PortaCom).Items.Count - 1).ToString.Length - 2), Terminale.SerialiSet(PortaCom).Bits)
                                    CmbBit(PortaCom).Items.RemoveAt(CmbBit(PortaCom).Items.Count - 1)
                                ElseIf KeyString = "STOPS" Then
                                    CmbStop(PortaCom).Items.AddRange(RiempiCombo(LineaAttuale.Substring(PuntoUguale + 1)))
                                    CmbStop(PortaCom).Text = If(FlgDefault, CmbStop(PortaCom).Items(CmbStop(PortaCom).Items.Count - 1).ToString.Substring(1, CmbStop(PortaCom).Items(CmbStop(PortaCom).Items.Count - 1).ToString.Length - 2), Terminale.SerialiSet(PortaCom).Stops)
                                    CmbStop(PortaCom).Items.RemoveAt(CmbStop(PortaCom).Items.Count - 1)
                                    ' STOPS closes the section. It must therefore be the last key
                                    ' the section needs, because any later keys are never read.
                                    Stato = 2
                                End If
                            End If
                    End Select
                End If
            End While

            ' Imposta il baud rate default

            If FlgDefault And CmbProtocolli(PortaCom).Text = "SLAVE" Then
                ' For SLAVE, the default baud from the file is replaced by 115200 on CanOpen
                ' terminals, or 19200 otherwise.
                CmbBaud(PortaCom).Text = If(Terminale.CanOpen, "115200", "19200")
            End If
            ' PLC area and Nr PLC are not read from the file. Their defaults are "0"; otherwise
            ' the saved values are used.
            TxtPLCAREA(PortaCom).Text = If(FlgDefault, "0", Terminale.SerialiSet(PortaCom).PlcArea)
            TxtNRPLC(PortaCom).Text = If(FlgDefault, "0", Terminale.SerialiSet(PortaCom).NrPlc)
            StreamFile.Close()
            ' This runs only after a parse that threw nothing, so it sees the port's refreshed
            ' controls.
            ImpostaModbusWriteMode()
        Catch ex As Exception
            ' Any parse failure, such as a non-numeric range, a bad Substring length or a
            ' RiempiCombo error, closes the form with FlgOK cleared.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            StreamFile.Close()
            FlgOK = False
            Me.Close()
        End Try

    End Sub

#End Region

#Region "Procedura gestione spin box"

    ''' <summary>
    ''' While FlgModify is set, a protocol change neither updates TmpTerm nor reloads the file.
    ''' Otherwise the port's parameters are reset to the file defaults, because FlgDefault is True.
    ''' The combo updates made there can raise the handlers below, which copy the new values into
    ''' TmpTerm.
    ''' </summary>
    Private Sub CambioProtocollo(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProtoCom0.SelectedIndexChanged, cmbProtoCom1.SelectedIndexChanged, cmbProtoCom2.SelectedIndexChanged, cmbProtoCom3.SelectedIndexChanged, cmbProtoCom4.SelectedIndexChanged, cmbProtoCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        If FlgModify Then Exit Sub
        CmbSender = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).Protocollo = CmbSender.Text
        LeggiValoriProtocollo(CInt(CmbSender.Tag), True)
    End Sub

    ''' <summary>
    ''' Each handler below uses the sender's Tag as the port index into TmpTerm.SerialiSet and
    ''' stores the control's text. None checks FlgModify, so they also react to values assigned by
    ''' LeggiValoriProtocollo.
    ''' </summary>
    Private Sub CambioBaudRate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBaudRateCom0.SelectedIndexChanged, cmbBaudRateCom1.SelectedIndexChanged, cmbBaudRateCom2.SelectedIndexChanged, cmbBaudRateCom3.SelectedIndexChanged, cmbBaudRateCom4.SelectedIndexChanged, cmbBaudRateCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).Baud = CmbSender.Text
    End Sub

    Private Sub CambioParita(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParitaCom0.SelectedIndexChanged, cmbParitaCom1.SelectedIndexChanged, cmbParitaCom2.SelectedIndexChanged, cmbParitaCom3.SelectedIndexChanged, cmbParitaCom4.SelectedIndexChanged, cmbParitaCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).Parita = CmbSender.Text
    End Sub

    Private Sub CambioBits(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBitCom0.SelectedIndexChanged, cmbBitCom1.SelectedIndexChanged, cmbBitCom2.SelectedIndexChanged, cmbBitCom3.SelectedIndexChanged, cmbBitCom4.SelectedIndexChanged, cmbBitCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).Bits = CmbSender.Text
    End Sub

    Private Sub CambioStops(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStopCom0.SelectedIndexChanged, cmbStopCom1.SelectedIndexChanged, cmbStopCom2.SelectedIndexChanged, cmbStopCom3.SelectedIndexChanged, cmbStopCom4.SelectedIndexChanged, cmbStopCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).Stops = CmbSender.Text
    End Sub

    Private Sub CambioPlcAddr(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlcAddrCom0.SelectedIndexChanged, cmbPlcAddrCom1.SelectedIndexChanged, cmbPlcAddrCom2.SelectedIndexChanged, cmbPlcAddrCom3.SelectedIndexChanged, cmbPlcAddrCom4.SelectedIndexChanged, cmbPlcAddrCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).PlcAddr = CmbSender.Text
    End Sub

    Private Sub CambioVtAddr(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVTAddrCom0.SelectedIndexChanged, cmbVTAddrCom1.SelectedIndexChanged, cmbVTAddrCom2.SelectedIndexChanged, cmbVTAddrCom3.SelectedIndexChanged, cmbVTAddrCom4.SelectedIndexChanged, cmbVTAddrCom5.SelectedIndexChanged
        Dim CmbSender As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(CmbSender.Tag)).VtAddr = CmbSender.Text
    End Sub

    ''' <summary>
    ''' TextChanged fires on every keystroke, and also when LeggiValoriProtocollo assigns the text,
    ''' so TmpTerm always holds the current text.
    ''' </summary>
    Private Sub CambioPlcArea(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlcAreaCom0.TextChanged, txtPlcAreaCom1.TextChanged, txtPlcAreaCom2.TextChanged, txtPlcAreaCom3.TextChanged, txtPlcAreaCom4.TextChanged, txtPlcAreaCom5.TextChanged
        Dim TxtSender As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(TxtSender.Tag)).PlcArea = TxtSender.Text
    End Sub

    Private Sub CambioNrPlc(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNrPlcCom0.TextChanged, txtNrPlcCom1.TextChanged, txtNrPlcCom2.TextChanged, txtNrPlcCom3.TextChanged, txtNrPlcCom4.TextChanged, txtNrPlcCom5.TextChanged
        Dim TxtSender As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If TmpTerm Is Nothing Then Exit Sub
        TmpTerm.SerialiSet(CInt(TxtSender.Tag)).NrPlc = TxtSender.Text
    End Sub

    Private Sub CambioCheckPipeline(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPipeline.CheckedChanged
        ' The pipeline settings are visible only while the pipeline box is checked.
        GroupBoxPipeline.Visible = chkPipeline.Checked
    End Sub

    Private Sub CambioCheckEnaMotor(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnaMotor0.CheckedChanged, chkEnaMotor1.CheckedChanged
        ' PWM can be enabled only while both motor checkboxes are cleared.
        chkEnaPWM.Enabled = Not (chkEnaMotor0.Checked Or chkEnaMotor1.Checked)
    End Sub

    Private Sub ConfigEspansioni(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigEspansioni.Click
        ' Opens the dialog modally through the project's default form instance, so this form waits
        ' until it closes.
        My.Forms.frmConfiguraEspansioni.ShowDialog()
    End Sub

    Private Sub cmbNumEspansioni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumEspansioni.SelectedIndexChanged
        Dim I As Integer
        ' The selected index is the number of expansions wanted. With Count 2, choosing index 4
        ' adds items at I=2 and 3, giving 4. With Count 4, choosing 1 removes I=3, 2 and 1,
        ' leaving 1. When the index equals Count, neither loop runs.
        If cmbNumEspansioni.SelectedIndex > TmpExpa.Count Then
            For I = TmpExpa.Count To cmbNumEspansioni.SelectedIndex - 1
                TmpExpa.Add(New StrutturaEspansioni)
            Next
        Else
            For I = TmpExpa.Count - 1 To cmbNumEspansioni.SelectedIndex Step -1
                TmpExpa.RemoveAt(I)
            Next
        End If
        ' Configuring is possible only when at least one expansion is chosen.
        btnConfigEspansioni.Enabled = cmbNumEspansioni.SelectedIndex > 0
    End Sub


#End Region

#Region "Controllo data di scrittura"
    Private Sub CheckDataWrEnable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIniWrEnable.LostFocus, txtFinWrEnable.LostFocus, txtDataDestinazione.LostFocus, txtDataPDO1.LostFocus, txtDataPDO2.LostFocus, txtDataPDO3.LostFocus, txtDataPDO4.LostFocus
        Dim TxtSender As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        TxtSender = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' Pads a single character to two with a leading zero, so "5" becomes "05". Empty or longer
        ' text is left as is.
        If TxtSender.Text.Length = 1 Then TxtSender.Text = "0" & TxtSender.Text
    End Sub

#End Region

#Region "Gestione eventi text box"

    ''' <summary>
    ''' Only the text boxes reachable from each group box's first child control are wired. Those are
    ''' direct children, children of a KryptonPanel, or children of a nested group box's first
    ''' child; deeper nesting is not reached. AddHandler attaches a further copy on each call, so
    ''' running this more than once makes each handler fire that many times.
    ''' </summary>
    Private Sub SetupEventHandlers()
        Dim Ctrl As Control
        Dim SubCtrl As Control
        Dim Gruppo As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Dim Gruppi As ComponentFactory.Krypton.Toolkit.KryptonGroupBox() = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox(4) {GroupBoxGenerale, GroupBoxSeriali, GroupBoxVarEsterne, GroupBoxNodiCAN, GroupBoxConfCAN}
        For Each Gruppo In Gruppi
            For Each Ctrl In Gruppo.Controls(0).Controls
                If TypeOf Ctrl Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                    AggiungiEventiTextBox(Ctrl)
                ElseIf TypeOf Ctrl Is ComponentFactory.Krypton.Toolkit.KryptonPanel Then
                    For Each SubCtrl In Ctrl.Controls
                        If TypeOf SubCtrl Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then AggiungiEventiTextBox(SubCtrl)
                    Next
                ElseIf TypeOf Ctrl Is ComponentFactory.Krypton.Toolkit.KryptonGroupBox Then
                    For Each SubCtrl In Ctrl.Controls(0).Controls
                        If TypeOf SubCtrl Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then AggiungiEventiTextBox(SubCtrl)
                    Next
                End If
            Next
        Next
    End Sub

    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim TxtCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' The project description is left out so it keeps free typing.
        If TxtCtrl.Name = "txtDescrizioneProgetto" Then Exit Sub
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TxtSender As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' Selecting everything on focus or click means the first keystroke replaces the old value.
        TxtSender.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass through, so copy and paste still work. Any other Ctrl, Alt or
        ' Shift combination is suppressed; Shift+digit is blocked too, which stops symbols.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
        ' Only top-row and keypad digits plus Back, Delete, Home, End, Insert, Left and Right
        ' reach the box. Every other key, including letters, signs and Up/Down, is swallowed.
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
            e.SuppressKeyPress = True
        End If
    End Sub

#End Region

End Class
