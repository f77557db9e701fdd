' Copies one entry of ElencoVariabili into the editor's controls and back again. frmVariabile_Load
' calls CaricaVariabile(SelectVar), which fills the combos and text boxes. SalvaVariabile later
' writes them back into ElencoVariabili(SelectVar). ControllaVarForm decides which variable types
' the combo offers. Both transfer routines catch any exception, show it, set FlgOK to False and
' close the form. Option Compare Text makes the = and <> string tests here case-insensitive, but
' String.Contains and IndexOf calls stay case-sensitive.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Math
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmVariabile
    Inherits KryptonForm

#Region "Form"

    ''' <summary>
    ''' Fields are written in order through the With block, so anything assigned before an exception
    ''' keeps its new value. Minimo and Massimo are always stored as decimal text unless REMOTE is
    ''' checked, whatever base the user typed in.
    ''' </summary>
    Private Sub SalvaVariabile()
        '*********************************************************
        '*              SALVATAGGIO VARIABILE                    *
        '*********************************************************
        Try
            Dim TmpI As Integer
            Dim LngSx As Long
            Dim LngDw As Long

            With ElencoVariabili(SelectVar)

                .Descrizione = txtDescrizione.Text
                .Nome = txtNomeVar.Text
                .TipoVar = cmbTipoVar.Text
                .AreaVar = cmbAreaVar.Text

                'Gestione indirizzo variabile per compatibilit‡ PLC
                If Terminale.Plc And cmbComPort.Text = "INTERNAL" Then
                    If cmbIndirizzoVar.Text = "DATA" Then
                        .IndirizzoVar = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text.PadLeft(2, "0")
                    ElseIf cmbIndirizzoVar.Text = "TIMER" Or cmbIndirizzoVar.Text = "COUNTER" Then
                        .IndirizzoVar = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text.PadLeft(2, "0")
                    Else
                        .IndirizzoVar = cmbIndirizzoVar.Text
                    End If
                Else
                    ' External devices keep the address exactly as typed.
                    .IndirizzoVar = txtIndirizzoVar.Text
                End If

                ControllaElenchiImmagini()

                'Salvo i parametri in base al tipo di variabile
                Select Case cmbTipoVar.Text

                    ' Object types get one value per image, from 0 to count minus 1. Three images
                    ' give Massimo "2", and an empty list gives "-1".
                    Case "OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"

                        .Minimo = "0"
                        .Massimo = (.ElencoImmaginiV.Count - 1).ToString

                    Case "BIT_OBJ"

                        .Minimo = "0"
                        .Massimo = "0"

                    ' For integer types the sign comes from the up/down selector, where index 1
                    ' means "-", and the digits are a magnitude. In hex mode the digits are
                    ' converted to decimal first, so hex "FF" with a minus sign becomes "-255".
                    ' With REMOTE checked, the raw REM texts are kept, padded to two characters.
                    Case "INT", "INT_0", "DEGREE"

                        If chkREM.Checked Then
                            .Minimo = txtMinREM.Text.PadLeft(2, "0"c)
                            .Massimo = txtMaxREM.Text.PadLeft(2, "0"c)
                        Else
                            If rbDEC.Checked Then
                                .Minimo = If(dudMinimo.SelectedIndex = 1, "-", String.Empty) & txtMinimo.Text
                                .Massimo = If(dudMassimo.SelectedIndex = 1, "-", String.Empty) & txtMassimo.Text
                            Else
                                .Minimo = If(dudMinimo.SelectedIndex = 1, "-", String.Empty) & Convert.ToInt64(txtMinimo.Text, 16).ToString
                                .Massimo = If(dudMassimo.SelectedIndex = 1, "-", String.Empty) & Convert.ToInt64(txtMassimo.Text, 16).ToString
                            End If
                        End If

                    ' Other types have no sign selector, so their limits are stored without a
                    ' minus.
                    Case Else

                        If chkREM.Checked Then
                            .Minimo = txtMinREM.Text.PadLeft(2, "0"c)
                            .Massimo = txtMaxREM.Text.PadLeft(2, "0"c)
                        Else
                            If rbDEC.Checked Then
                                .Minimo = txtMinimo.Text
                                .Massimo = txtMassimo.Text
                            Else
                                .Minimo = Convert.ToInt64(txtMinimo.Text, 16).ToString
                                .Massimo = Convert.ToInt64(txtMassimo.Text, 16).ToString
                            End If
                        End If

                End Select



                .ComPort = cmbComPort.Text
                .IndStrumento = txtIndStrumento.Text
                .IndPLC = cmbIndPLC.Text
                .Dimensione = cmbDimensione.Text
                .CifreIntere = cmbCifreIntere.Text
                .CifreDecimali = cmbCifreDecimali.Text
                .Bit_Index = cmbBitIndex.Text
                .UpdateTime = cmbUpdateTime.Text
                .Num_Curve = cmbNumCurve.Text
                .Num_Ref = cmbNumRef.Text
                .DivAsseX = cmbDivAsseX.Text
                .DivAsseY = cmbDivAsseY.Text
                ' Types whose name contains "OBJ", BIT_OBJ included, keep their image lists and
                ' their stored Ref_0/Ref_1. The MOVING_OBJ branch below reads those stored values.
                ' All other types lose their images and take Ref_0/Ref_1 from the text boxes.
                If Not cmbTipoVar.Text.Contains("OBJ") Then
                    'Azzero gli elenchi immagini delle variabili stringa
                    Array.Resize(.ElencoImmaginiV, 0)
                    Array.Resize(.ElencoImmaginiF, 0)
                    .Ref_0 = txtRef0.Text
                    .Ref_1 = txtRef1.Text

                End If

                'Azzero ed Aggiorno gli alberi di visualizzazione delle frasi
                If Not cmbTipoVar.Text.Contains("STR") And cmbTipoVar.Text <> "TACHI" Then

                    For i = 0 To .LingueStr.Count - 1
                        Array.Resize(.LingueStr(i).ElencoStringheV, 0)
                        Array.Resize(.LingueStr(i).ElencoStringheF, 0)
                    Next

                End If

                .ENA = chkENA.Checked
                .RFS = chkRFS.Checked
                .INIBIT = chkINIBIT.Checked
                .PWD = chkPWD.Checked
                .REMOTE = chkREM.Checked
                .RIC = chkRIC.Checked
                .SWAP = chkSWAP.Checked
                .IMM = chkIMM.Checked
                .OMR_HEX = chkOMR_HEX.Checked

                .HIDDEN = chkHIDDEN.Checked
                .INDEX = chkINDEX.Checked
                .ENG = chkENG.Checked
                .SCALE = chkSCALE.Checked
                .IndIndice = txtIndIndice.Text.PadLeft(2, "0")
                .NumElementi = txtNumElementi.Text

                ' MOVING_OBJ reuses the engineering and scale fields. ValEngX/Y hold the time and
                ' delta boxes, and the four Scale fields hold movement limits. CaricaVariabile
                ' reads them back with the same mapping.
                If cmbTipoVar.Text = "MOVING_OBJ" Then
                    .ValEngX = txtVTime.Text
                    .ValEngY = txtVDelta.Text
                    .ValEngZ = "0"

                    ' OrElse stops CInt from running on empty or non-numeric text. Without a
                    ' usable Ref_0, both X limits become "0".
                    If .Ref_0 = String.Empty OrElse Not IsNumeric(.Ref_0) Then
                        .ScaleValZero = "0"
                        .ScaleValRef = "0"
                    Else
                        'Rendo proporzionale il valore con la risoluzione dello strumento online
                        LngSx = Terminale.XMax - CInt(.Ref_0)

                        If txtMovingMinX.Text = String.Empty OrElse Not IsNumeric(txtMovingMinX.Text) OrElse
                            CInt(txtMovingMinX.Text) > LngSx Then
                            .ScaleValZero = LngSx.ToString
                        Else
                            .ScaleValZero = txtMovingMinX.Text
                        End If
                        If txtMovingMaxX.Text = String.Empty OrElse Not IsNumeric(txtMovingMaxX.Text) OrElse
                            CInt(txtMovingMaxX.Text) > LngSx Then
                            .ScaleValRef = LngSx.ToString
                        Else
                            .ScaleValRef = txtMovingMaxX.Text
                        End If
                    End If
                    ' This is the same clamp on the Y axis, using Terminale.YMax and Ref_1.
                    If .Ref_1 = String.Empty OrElse Not IsNumeric(.Ref_1) Then
                        .ScaleBitZero = "0"
                        .ScaleBitRef = "0"
                    Else
                        'Rendo proporzionale il valore con la risoluzione dello strumento online
                        LngDw = Terminale.YMax - CInt(.Ref_1)

                        If txtMovingMinY.Text = String.Empty OrElse Not IsNumeric(txtMovingMinY.Text) OrElse
                            CInt(txtMovingMinY.Text) > LngDw Then
                            .ScaleBitZero = LngDw.ToString
                        Else
                            .ScaleBitZero = txtMovingMinY.Text
                        End If
                        If txtMovingMaxY.Text = String.Empty OrElse Not IsNumeric(txtMovingMaxY.Text) OrElse
                            CInt(txtMovingMaxY.Text) > LngDw Then
                            .ScaleBitRef = LngDw.ToString
                        Else
                            .ScaleBitRef = txtMovingMaxY.Text
                        End If
                    End If

                Else

                    ' For all other types, engineering values get the selector sign as a prefix,
                    ' and scale values are padded to two characters.
                    .ValEngX = If(dudENGx.SelectedIndex = 1, "-", String.Empty) & txtENGx.Text
                    .ValEngY = If(dudENGy.SelectedIndex = 1, "-", String.Empty) & txtENGy.Text
                    .ValEngZ = If(dudENGz.SelectedIndex = 1, "-", String.Empty) & txtENGz.Text
                    .ScaleValZero = txtValZero.Text.PadLeft(2, "0")
                    .ScaleValRef = txtValRef.Text.PadLeft(2, "0")
                    .ScaleBitZero = txtBitZero.Text.PadLeft(2, "0")
                    .ScaleBitRef = txtBitRef.Text.PadLeft(2, "0")
                End If


                ' Each radio pair is stored as one Boolean: True means normal, decimal and 3D.
                ' CaricaVariabile sets both buttons of each pair from it.
                .NormInv = rbNORM.Checked
                .DecHex = rbDEC.Checked
                .Obj2D3D = rb3D.Checked

            End With


        Catch ex As Exception
            ' FlgOK False tells the caller the edit did not complete.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try


    End Sub


    ''' <summary>
    ''' Walks the comma-separated Terminale.Var_Form list and compares each item with the first Pos
    ''' characters of TmpTipo. TmpJ marks where an item starts and TmpI marks the next comma. With
    ''' no comma left, the rest of the string is the last item. For example, Var_Form "INT,STR" with
    ''' TmpTipo "STR=TEXT" and Pos 3 skips "INT", matches "STR" and returns True. Items are not
    ''' trimmed, so " STR" would not match. Pos must lie within TmpTipo, or Substring throws into
    ''' the caller's Catch.
    ''' </summary>
    Private Function ControllaVarForm(TmpTipo As String, Pos As Integer) As Boolean

        Dim TmpI As Integer
        Dim TmpJ As Integer
        Dim TmpVar As String

        TmpI = 0
        TmpJ = 0

        ControllaVarForm = False

        Do
            'Cerco i tipi di variabile ammissibili
            TmpI = Terminale.Var_Form.IndexOf(","c, TmpJ)

            If TmpI < 0 Then
                TmpVar = Terminale.Var_Form.Substring(TmpJ)
            Else

                TmpVar = Terminale.Var_Form.Substring(TmpJ, TmpI - TmpJ)
            End If

            If TmpVar = TmpTipo.Substring(0, Pos) Then
                ControllaVarForm = True
                Exit Do
            End If



            ' After the last item TmpI is -1, so TmpJ becomes 0, but the loop ends anyway.
            TmpJ = TmpI + 1

        Loop Until TmpI < 0


    End Function

    ''' <summary>
    ''' FlgLoad stays True for the whole fill and is cleared in Finally, including when an exception
    ''' closes the form.
    ''' </summary>
    Private Sub CaricaVariabile(VarToLoad As Integer)

        '*********************************************************
        '*              APERTURA VARIABILE                       *
        '*********************************************************
        Try
            FlgLoad = True
            With ElencoVariabili(VarToLoad)

                'Aggiungo alla combo dei tipi di variabili 
                cmbTipoVar.Items.Clear()
                ' ElencoTipiVar entries have the form "NAME=flags", and only NAME goes into the
                ' combo. Text displays need a Var_Form match plus TEXT or BOTH. Graphic displays
                ' with no filter need a Var_Form match plus either BOTH, or GRAF_VAR when
                ' FlgNewVar is set, because And binds tighter than Or. With FiltroVar set,
                ' Var_Form is not checked: the name only has to contain the filter, with spaces
                ' turned into underscores.
                For Each TmpCombo In ElencoTipiVar
                    'Aggiungo alla combo dei tipi di variabili 
                    'solo quelle disponibili nel form corrente
                    'e con visibilit‡ Text
                    Dim TmpIndex As Integer
                    If Terminale.Display.ToUpper = "TEXT" Then

                        'Controllo visibilit‡ per terminali Display Text
                        TmpIndex = TmpCombo.IndexOf("=")

                        If ControllaVarForm(TmpCombo, TmpIndex) And
                            (TmpCombo.Contains("TEXT") Or TmpCombo.Contains("BOTH")) Then
                            cmbTipoVar.Items.Add(TmpCombo.Substring(0, TmpIndex))
                        End If
                    Else
                        'Controllo visibilit‡ per terminali Display Graphic
                        TmpIndex = TmpCombo.IndexOf("=")

                        If FiltroVar = String.Empty Then
                            'Tutte le variabili grafiche
                            If ControllaVarForm(TmpCombo, TmpIndex) And
                                (FlgNewVar And TmpCombo.Contains("GRAF_VAR") Or
                                TmpCombo.Contains("BOTH")) Then
                                cmbTipoVar.Items.Add(TmpCombo.Substring(0, TmpIndex))
                            End If
                        Else
                            'Solo un tipo di variabile grafica
                            If TmpCombo.Substring(0, TmpIndex).Contains(FiltroVar.Replace(" "c, "_"c)) Then
                                cmbTipoVar.Items.Add(TmpCombo.Substring(0, TmpIndex))
                            End If
                        End If
                    End If

                Next


                'Stringhe
                TmpElencoStr = New List(Of StrutturaVarStr)


                ' TmpElencoStr is a working copy with one entry per entry in Lingue. Each entry is
                ' sized from language 0's arrays and filled from language i. This needs at least
                ' Lingue.Count entries in LingueStr, each at least as long as language 0.
                ' Otherwise the index error goes to Catch.
                If .LingueStr.Count > 0 Then
                    For i = 0 To Lingue.Count - 1
                        TmpElencoStr.Add(New StrutturaVarStr)
                        Array.Resize(TmpElencoStr(TmpElencoStr.Count - 1).ElencoStringheV, .LingueStr(0).ElencoStringheV.Count)
                        Array.Resize(TmpElencoStr(TmpElencoStr.Count - 1).ElencoStringheF, .LingueStr(0).ElencoStringheF.Count)

                        For TmpStep = 0 To .LingueStr(0).ElencoStringheV.Count - 1
                            TmpElencoStr(TmpElencoStr.Count - 1).ElencoStringheV(TmpStep) = .LingueStr(i).ElencoStringheV(TmpStep)
                        Next
                        For TmpStep = 0 To .LingueStr(0).ElencoStringheF.Count - 1
                            TmpElencoStr(TmpElencoStr.Count - 1).ElencoStringheF(TmpStep) = .LingueStr(i).ElencoStringheF(TmpStep)
                        Next
                    Next

                End If

                'Oggetti
                Array.Resize(TmpElencoObj, .ElencoImmaginiV.Count)
                ' TmpElencoObj mirrors the image list element by element, so editing it does not
                ' resize the stored array.
                For TmpStep = 0 To TmpElencoObj.Count - 1
                    TmpElencoObj(TmpStep) = .ElencoImmaginiV(TmpStep)
                Next

                'Salvo i riferimenti originali
                SaveRef_0 = .Ref_0
                ' SaveRef_0 and SaveRef_1 keep the references as loaded, before any edit.
                SaveRef_1 = .Ref_1

                txtDescrizione.Text = .Descrizione
                txtNomeVar.Text = .Nome

                ' An empty type selects the first combo item, so the combo must not be empty here.
                If .TipoVar = String.Empty Then
                    cmbTipoVar.SelectedIndex = 0
                Else
                    cmbTipoVar.Text = .TipoVar
                End If


                'PLC 
                cmbAreaVar.Items.Clear()
                cmbIndirizzoVar.Items.Clear()
                ' PLC terminals always offer DATA. In DEMO mode (VERSIONE_PROGRAMMA = 1) that is
                ' the only choice.
                If Terminale.Plc Then
                    cmbIndirizzoVar.Items.Add("DATA")

                    'Inserisco le variabili aggiuntive solo se non sono in modalit‡ DEMO
                    If VERSIONE_PROGRAMMA <> 1 Then
                        cmbIndirizzoVar.Items.Add("TIMER")
                        cmbIndirizzoVar.Items.Add("COUNTER")
                        cmbIndirizzoVar.Items.Add("INPUT")
                        cmbIndirizzoVar.Items.Add("OUTPUT")
                        ' The text five characters after the last "FLAG", which is the word plus
                        ' one separator, is read as the top flag number. For example, 40 yields
                        ' blocks starting at 0, 16 and 32: "FLAG 00..15", "FLAG 16..31" and "FLAG
                        ' 32..47".
                        Dim TmpFlagIndex As Integer = Convert.ToInt32(Terminale.Flags.Substring(Terminale.Flags.LastIndexOf("FLAG") + 5))
                        For p = 0 To TmpFlagIndex Step 16
                            cmbIndirizzoVar.Items.Add("FLAG " & p.ToString.PadLeft(2, "0"c) & ".." & (p + 15).ToString.PadLeft(2, "0"c))
                        Next
                    End If
                    cmbIndirizzoVar.SelectedIndex = 0
                End If

                'PLC INTERNO 
                If Terminale.Plc And .ComPort = "INTERNAL" Then
                    cmbAreaVar.Items.Add("None")
                    cmbAreaVar.SelectedIndex = 0
                    'Gestisco indirizzo variabile per compatibilit‡ PLC
                    If .IndirizzoVar.Substring(0, 4) <> "DATA" And
                        .IndirizzoVar.Substring(0, 4) <> "TIME" And
                        .IndirizzoVar.Substring(0, 4) <> "COUN" Then

                        cmbIndirizzoVar.Text = .IndirizzoVar
                        txtIndirizzoVar.Text = "00"
                    Else
                        cmbIndirizzoVar.Text = .IndirizzoVar.Substring(0, .IndirizzoVar.IndexOf(Separatore))
                        txtIndirizzoVar.Text = .IndirizzoVar.Substring(.IndirizzoVar.IndexOf(Separatore) + 1)

                    End If
                Else
                    ' The area list is chosen by the port's last character read as a digit, so
                    ' "COM2" uses Var_Area(2). EEDATA is dropped when a microprocessor is set, and
                    ' an area missing from the list falls back to the first item.
                    cmbAreaVar.Items.AddRange(RiempiCombo(Var_Area(CInt(.ComPort.Last.ToString))))
                    If Terminale.Microprocessore.ToUpper <> "NONE" Then
                        'Rimuovo momentaneamente la scelta EEDATA perchŤ il programma per adesso non lo supporta
                        If cmbAreaVar.Items.Contains("EEDATA") Then
                            cmbAreaVar.Items.Remove("EEDATA")
                        End If
                    End If
                    txtIndirizzoVar.Text = .IndirizzoVar
                    cmbAreaVar.Text = .AreaVar

                    'Se non Ť contenuto nella combo imposto la prima scelta
                    If cmbAreaVar.SelectedIndex < 0 Then
                        cmbAreaVar.SelectedIndex = 0
                    End If
                End If


                chkREM.Checked = .REMOTE
                rbDEC.Checked = .DecHex
                rbHEX.Checked = Not .DecHex
                ' This reverses SalvaVariabile: the selector shows the sign and the text shows the
                ' magnitude. For example, Minimo "-255" in hex mode gives selector 1 and text
                ' "FF". The REM boxes get the raw stored text.
                dudMinimo.SelectedIndex = If(CLng(.Minimo) < 0, 1, 0)
                dudMassimo.SelectedIndex = If(CLng(.Massimo) < 0, 1, 0)
                If rbHEX.Checked Then
                    txtMinimo.Text = Hex(Math.Abs(CLng(.Minimo)))
                    txtMassimo.Text = Hex(Math.Abs(CLng(.Massimo)))
                Else
                    txtMinimo.Text = Math.Abs(CLng(.Minimo)).ToString
                    txtMassimo.Text = Math.Abs(CLng(.Massimo)).ToString
                End If
                txtMinREM.Text = .Minimo
                txtMaxREM.Text = .Massimo

                ' The port and PLC address controls are hidden only when the terminal is a PLC
                ' running interpreted ladder.
                lblComPort.Visible = (Not Terminale.Plc Or Not Terminale.LadderInterpretato)
                cmbComPort.Visible = (Not Terminale.Plc Or Not Terminale.LadderInterpretato)

                cmbComPort.Items.Clear()
                cmbComPort.Items.AddRange(RiempiCombo(Terminale.Seriali))

                If Not Terminale.Plc Then
                    If Terminale.Seriali.Contains("INTERNAL") Then
                        cmbComPort.Items.Remove("INTERNAL")
                    End If
                    If Terminale.Seriali.Contains("INTERNAL") Then
                        cmbComPort.Items.Remove("INTERNAL")
                    End If
                End If

                cmbComPort.Text = .ComPort
                txtIndStrumento.Text = .IndStrumento

                lblIndPLC.Visible = (Not Terminale.Plc Or Not Terminale.LadderInterpretato)
                cmbIndPLC.Visible = (Not Terminale.Plc Or Not Terminale.LadderInterpretato)

                cmbIndPLC.Text = .IndPLC

                cmbDimensione.Text = .Dimensione

                ' Called before the digit combos get their stored text, so those assignments see
                ' whatever items it leaves.
                AggiornaCifre()
                cmbCifreIntere.Text = ElencoVariabili(VarToLoad).CifreIntere
                cmbCifreDecimali.Text = ElencoVariabili(VarToLoad).CifreDecimali

                cmbBitIndex.Text = .Bit_Index

                cmbUpdateTime.Text = .UpdateTime
                cmbNumCurve.Text = .Num_Curve
                cmbNumRef.Text = .Num_Ref

                ' Runs before the axis division texts are assigned, in the same way as
                ' AggiornaCifre.
                AggiornaRiferimenti()

                cmbDivAsseX.Text = .DivAsseX
                cmbDivAsseY.Text = .DivAsseY

                txtRef0.Text = .Ref_0
                txtRef1.Text = .Ref_1

                chkENA.Checked = .ENA
                chkRFS.Checked = .RFS
                chkINIBIT.Checked = .INIBIT
                chkPWD.Checked = .PWD
                chkRIC.Checked = .RIC
                chkSWAP.Checked = .SWAP
                chkIMM.Checked = .IMM
                chkOMR_HEX.Checked = .OMR_HEX

                chkHIDDEN.Checked = .HIDDEN
                chkINDEX.Checked = .INDEX
                chkENG.Checked = .ENG
                chkSCALE.Checked = .SCALE

                txtIndIndice.Text = .IndIndice
                txtNumElementi.Text = .NumElementi

                ' The unused boxes are set to "0", so both branches of SalvaVariabile always find
                ' numeric text.
                If .TipoVar = "MOVING_OBJ" Then
                    txtMovingMinX.Text = .ScaleValZero

                    txtMovingMaxX.Text = .ScaleValRef
                    txtMovingMinY.Text = .ScaleBitZero

                    txtMovingMaxY.Text = .ScaleBitRef

                    txtVTime.Text = .ValEngX
                    txtVDelta.Text = .ValEngY
                    txtENGx.Text = "0"
                    txtENGy.Text = "0"
                    txtENGz.Text = "0"
                    txtValZero.Text = "0"
                    txtValRef.Text = "0"
                    txtBitZero.Text = "0"
                    txtBitRef.Text = "0"
                Else
                    txtMovingMinX.Text = "0"
                    txtMovingMaxX.Text = "0"
                    txtMovingMinY.Text = "0"
                    txtMovingMaxY.Text = "0"
                    txtVTime.Text = "0"
                    txtVDelta.Text = "0"
                    ' ValEngX/Y/Z must hold integer text here, because CInt splits them into a
                    ' sign and a magnitude.
                    dudENGx.SelectedIndex = If(CInt(.ValEngX) < 0, 1, 0)
                    txtENGx.Text = Math.Abs(CInt(.ValEngX)).ToString
                    dudENGy.SelectedIndex = If(CInt(.ValEngY) < 0, 1, 0)
                    txtENGy.Text = Math.Abs(CInt(.ValEngY)).ToString
                    dudENGz.SelectedIndex = If(CInt(.ValEngZ) < 0, 1, 0)
                    txtENGz.Text = Math.Abs(CInt(.ValEngZ)).ToString
                    txtValZero.Text = .ScaleValZero
                    txtValRef.Text = .ScaleValRef
                    txtBitZero.Text = .ScaleBitZero
                    txtBitRef.Text = .ScaleBitRef
                End If

                rbINV.Checked = Not .NormInv
                rbNORM.Checked = .NormInv
                rb2D.Checked = Not .Obj2D3D
                rb3D.Checked = .Obj2D3D

            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        Finally
            FlgLoad = False
        End Try

    End Sub

    ''' <summary>
    ''' FlgOK starts False, so closing without saving reports no change.
    ''' </summary>
    Private Sub frmVariabile_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FlgOK = False
        FlgChangeSimb = False
        Me.Icon = SceltaIconaForm()

        SalvaSimboliciAttuali()

        ' Handlers are attached before CaricaVariabile, so they see the values being filled while
        ' FlgLoad is True.
        SetupEventHandlers()

        'Carico le traduzioni del form
        AggiornaTestiVariabile()

        ' Translations come first so the loaded values land on localized controls.
        ' VisualizzaOggetti runs after the load because it depends on the type just selected.
        CaricaVariabile(SelectVar)

        'Gestisco la visualizzazione degli oggetti del form
        'in funzione del tipo di variabile in uso
        VisualizzaOggetti(SelectVar)


        'Visualizzo la localit‡ di copia della variabile
        VisualizzaCopiaVar()

        If VERSIONE_PROGRAMMA = 1 Then
            ' DEMO mode shrinks the form to a fixed height of 404.
            Me.Height = 404
        End If

    End Sub

#End Region

End Class
