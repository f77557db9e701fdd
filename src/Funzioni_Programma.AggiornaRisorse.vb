' Refreshes shared UI and global state from the program's data. It builds the status-strip
' indicator and tooltip for active system resources from the encoders, the PID channels and the
' terminal feature flags. It rebuilds the debug watch grid from ElencoDebug and keeps ValueDATA
' the same length. It fills Var_Area for each configured serial port from the matching section of
' Protocolli.cfg. Each routine reports its own exceptions in a message box. Option Compare Text
' makes the string comparisons here case-insensitive, including the protocol section-name match.
Option Compare Text

Imports LogicPaint.Costanti
Imports LogicPaint.Variabili_Costanti
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.xml.XPath
Imports ComponentFactory.Krypton.Toolkit

Partial Module Funzioni_Programma

    Public Sub AggiornaRisorseAttive()

        Dim i, j As Integer

        Try

            'Disabilita i nuovi strumenti di sistema
            Dim EnaStruSys As Boolean = False

            ' The indicator is hidden first, so an early Exit Sub (Encoders or CanaliPID Nothing)
            ' leaves it hidden and the tooltip unchanged.
            MDIMain.tssRisorseAttive.Visible = EnaStruSys
            MDIMain.tssSeparator6.Visible = EnaStruSys

            Dim MsgHelp As String = ResourcesLang(1089) & " : " + vbCrLf

            'Encoders
            If Encoders Is Nothing Then Exit Sub

            For i = 0 To Encoders.Count - 1

                If Encoders(i).EnaChEnco Then

                    ' MonoBidi chooses the text: 1091 when True, 1092 otherwise.
                    MsgHelp = MsgHelp + "Encoders " & i.ToString & " - " & ResourcesLang(If(Encoders(i).MonoBidi, 1091, 1092)) + vbCrLf

                    EnaStruSys = True

                End If

            Next

            'PID
            If CanaliPID Is Nothing Then Exit Sub

            For j = 0 To CanaliPID.Count - 1

                If CanaliPID(j).EnaChPid Then

                    MsgHelp = MsgHelp + ResourcesLang(1066) & " - " & ResourcesLang(1068) & " " & j.ToString & vbCrLf

                    EnaStruSys = True

                End If

            Next

            'RTC
            If Terminale.Ena_RTC Then

                MsgHelp = MsgHelp + ResourcesLang(1129) & " - " & "SYS_18" & vbCrLf 'RTC

                EnaStruSys = True

            End If

            'ANA
            If Terminale.Ena_ANA Then

                MsgHelp = MsgHelp + ResourcesLang(1130) & " - " & "SYS_19" & vbCrLf 'ANA

                EnaStruSys = True

            End If

            'Week Progs
            If Terminale.Ena_WeekProgs Then

                MsgHelp = MsgHelp + ResourcesLang(1182) & " - " & "SYS_79" & vbCrLf 'Week Progs

                EnaStruSys = True

            End If

            ' With no active resource, the text 232 is appended after the heading line.
            If Not EnaStruSys Then MsgHelp = MsgHelp + ResourcesLang(232)

            'Aggiorna Gui
            With MDIMain                                                               'Risorse Attive  

                .tssRisorseAttive.Text = ResourcesLang(1089)
                .tssRisorseAttive.Visible = EnaStruSys

                .tssSeparator6.Visible = EnaStruSys

                ' The tooltip is attached to the whole status strip, not to the single label.
                .ToolTipHelp.SetToolTip(.StatusStripMain, MsgHelp)

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' sender must be a DataGridView; its rows are discarded and rebuilt, one per ElencoDebug
    ''' entry, in the same order.
    ''' </summary>
    Public Sub AggiornaElencoDebug(ByVal sender As Object, ByVal RowToSelect As Integer)

        Dim CellDescr As DataGridView

        Dim PtIndiceSeparatore As Integer

        Try

            CellDescr = DirectCast(sender, DataGridView)

            CellDescr.Rows.Clear()

            ' An empty list leaves the grid empty, ValueDATA unresized and nothing selected.
            If ElencoDebug.Count = 0 Then Exit Sub

            ' Adds all rows in one call, so row.Index lines up with the ElencoDebug index below.
            CellDescr.Rows.Add(ElencoDebug.Count)

            For Each row As DataGridViewRow In CellDescr.Rows

                PtIndiceSeparatore = ElencoDebug(row.Index).Indirizzo.IndexOf(Separatore)

                CellDescr.Item(0, row.Index).Value = ResourcesLang(100)
                CellDescr.Item(1, row.Index).Value = ElencoDebug(row.Index).Indirizzo

                ' The symbolic name comes from ElencoOperandi through the IdOperandi index; an
                ' address with no entry shows an empty cell.
                If IdOperandi.ContainsKey(ElencoDebug(row.Index).Indirizzo) Then
                    CellDescr.Item(2, row.Index).Value = ElencoOperandi(IdOperandi.Item(ElencoDebug(row.Index).Indirizzo)).Simbolico
                Else
                    CellDescr.Item(2, row.Index).Value = String.Empty
                End If

                CellDescr.Item(3, row.Index).Value = ElencoDebug(row.Index).Tipo
                CellDescr.Item(4, row.Index).Value = ElencoDebug(row.Index).Dimensione
                ' Column 5 is not filled here.
                CellDescr.Item(6, row.Index).Value = ResourcesLang(400)

            Next

            ' ValueDATA gets one slot per watched entry; Array.Resize keeps existing values at
            ' their indices.
            Array.Resize(ValueDATA, ElencoDebug.Count)

            ' Example: with 3 rows, RowToSelect 1 selects row 1, while 2, 5 or -1 fall to the else
            ' branch and select the last row.
            If RowToSelect >= 0 AndAlso RowToSelect < CellDescr.RowCount - 1 Then
                CellDescr.Rows.Item(RowToSelect).Selected = True
                CellDescr.Item(0, RowToSelect).Selected = True
            Else
                CellDescr.Rows.Item(CellDescr.RowCount - 1).Selected = True
                CellDescr.Item(0, CellDescr.RowCount - 1).Selected = True
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub            'Aggiorna Elenco Watch

    ''' <summary>
    ''' Clears FlgOK when the config file is missing or an error occurs.
    ''' </summary>
    Public Sub AggiornaVarAreaProtocollo()

        Dim objReader As StreamReader = Nothing
        Dim IdSer As Integer
        Dim Statoid As Byte
        Dim linea As String
        Dim IndEq As Integer

        Try

            If Not File.Exists(WorkDirectory & "\Resources\Protocolli.cfg") Then
                MessageBox.Show(ResourcesLang(109) & WorkDirectory & "\Resources\Protocolli.cfg " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
                FlgOK = False
                Exit Sub
            End If

            ' Only ports 0 to 5 listed in Terminale.Seriali as "COM_n" are updated; the others
            ' keep their Var_Area.
            For IdSer = 0 To 5

                If Terminale.Seriali.Contains("COM_" & IdSer.ToString) Then

                    Statoid = 0

                    ' "None" remains when no matching section or VAR_AREA key is found.
                    Var_Area(IdSer) = "None"

                    ' The file is reopened for each port, so each scan starts from the top.
                    objReader = New StreamReader(WorkDirectory & "\Resources\Protocolli.cfg", System.Text.Encoding.UTF8)

                    ' Statoid 0 searches for the header of this port's protocol; 1 reads keys
                    ' inside that section.
                    While (Not objReader.EndOfStream And Statoid < 2)

                        linea = objReader.ReadLine()

                        If linea.Length > 0 Then

                            Select Case Statoid

                                Case 0

                                    ' The header name is the text between the first and last
                                    ' characters, e.g. "[ABC]" gives "ABC".
                                    If linea.Substring(0, 1) = "[" AndAlso linea.Substring(1, linea.Length - 2) = Terminale.SerialiSet(IdSer).Protocollo Then Statoid = 1

                                Case 1

                                    ' Reaching the next section header ends the search for this
                                    ' port.
                                    If linea.Substring(0, 1) = "[" Then Exit While

                                    IndEq = linea.IndexOf("=")

                                    ' IndEq > 0 skips lines without '=' or starting with it; the
                                    ' key is compared in upper case.
                                    If IndEq > 0 AndAlso linea.Substring(0, IndEq).ToUpper = "VAR_AREA" Then

                                        ' Takes everything after the first '=' untrimmed, e.g.
                                        ' "VAR_AREA=D100" gives "D100".
                                        Var_Area(IdSer) = linea.Substring(IndEq + 1)
                                        Exit While

                                    End If

                            End Select

                        End If

                    End While

                    objReader.Close()

                End If

            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            objReader.Close()
            FlgOK = False

        End Try

    End Sub

End Module
