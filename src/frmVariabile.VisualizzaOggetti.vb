' Shows, hides, enables and clears the controls of the variable form to suit the selected variable
' type and the terminal settings. VisualizzaOggetti finds the entry for cmbTipoVar in
' Variabili_Costanti.ElencoTipiVar. It then uses the keywords in that entry, together with the
' Terminale flags, to set each control's state and caption. It calls VisualizzaIndSimbComm first
' for the address, symbol and comment controls, and AggiornaViewREM for the REM fields. The INDEX,
' ENG and SCALE checkbox handlers run it again with SelectVar, so the layout follows the user's
' ticks. Option Compare Text makes every = string comparison here case-insensitive, including the
' type names.
Option Compare Text

Imports System.Text
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmVariabile
    Inherits KryptonForm

    ''' <summary>
    ''' VarToLoad must be a valid index into ElencoVariabili, because the object-type branch reads
    ''' its image count.
    ''' </summary>
    Private Sub VisualizzaOggetti(ByVal VarToLoad As Integer)
        'Visualizza caselle di testo e combo in base alle impostazioni della griglia
        Dim Implementazione As String = String.Empty
        ' Each entry looks like "TYPE=keywords". The text before the first "=" is matched against
        ' the chosen type, and the whole entry is kept. If nothing matches, Implementazione stays
        ' empty and every Contains check below is False, so all keyword options end up disabled.
        For Each ImplementazioneVar As String In Variabili_Costanti.ElencoTipiVar
            Dim Pos As Integer = ImplementazioneVar.IndexOf("=")

            ' An entry without "=" gives Pos = -1, which Substring rejects, so every entry needs
            ' the separator.
            If ImplementazioneVar.Substring(0, Pos) = cmbTipoVar.Text Then
                Implementazione = ImplementazioneVar
                Exit For
            End If
        Next

        ' Runs first because the chkENA test further down reads cmbIndirizzoVar.Text, and this
        ' call sets up the address controls it depends on.
        VisualizzaIndSimbComm()

        lblAreaVar.Visible = Not Variabili_Costanti.Terminale.Plc
        cmbAreaVar.Visible = Not Variabili_Costanti.Terminale.Plc
        lblIndirizzoVar.Visible = Not (cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" Or cmbTipoVar.Text = "DOW")
        ' IIf evaluates both arguments. The address combo appears only on a PLC terminal and only
        ' for types other than DATE, TIME and DOW.
        cmbIndirizzoVar.Visible = IIf(Variabili_Costanti.Terminale.Plc, Not (cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" Or cmbTipoVar.Text = "DOW"), False)
        lblMinimo.Visible = Implementazione.Contains("Minimo")
        lblMassimo.Visible = Implementazione.Contains("Massimo")
        ' The min/max panel is hidden only when the entry names neither Minimo nor Massimo; one of
        ' them is enough to keep it visible.
        If (Not Implementazione.Contains("Minimo")) And (Not Implementazione.Contains("Massimo")) Then
            PanelMinMax.Visible = False
        Else
            PanelMinMax.Visible = True
        End If
        ' STR types take caption 911 for the maximum label, and all other types take caption 275.
        lblMassimo.Text = ResourcesLang(If(cmbTipoVar.Text = "STR", 911, 275)) & " :"
        chkREM.Enabled = Implementazione.Contains("REM")
        AggiornaViewREM(Implementazione)
        lblNumeroStrObj.Visible = cmbTipoVar.Text = "OBJ" OrElse cmbTipoVar.Text = "ANI_OBJ" OrElse cmbTipoVar.Text = "MOVING_OBJ" OrElse cmbTipoVar.Text = "ROTATING_OBJ"
        If (cmbTipoVar.Text = "OBJ" OrElse cmbTipoVar.Text = "ANI_OBJ" OrElse cmbTipoVar.Text = "MOVING_OBJ" OrElse cmbTipoVar.Text = "ROTATING_OBJ") Then
            lblNumeroStrObj.Text = ResourcesLang(655) & " : " & ElencoVariabili(VarToLoad).ElencoImmaginiV.Count
        End If
        ' When VERSIONE_PROGRAMMA is 1, the size selector is forced to its first item and fully
        ' hidden. Otherwise it is hidden only for the fixed-size types listed.
        If VERSIONE_PROGRAMMA = 1 Then
            cmbDimensione.SelectedIndex = 0
            cmbDimensione.Enabled = False
            cmbDimensione.Visible = False
            lblDimensione.Visible = False
        Else
            cmbDimensione.Visible = (cmbTipoVar.Text = "TIMER" Or cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" Or cmbTipoVar.Text = "DOW" Or cmbTipoVar.Text = "ASCII" Or cmbTipoVar.Text = "BIT_STR" Or cmbTipoVar.Text = "BIT_OBJ") = False
            lblDimensione.Visible = (cmbTipoVar.Text = "TIMER" Or cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" Or cmbTipoVar.Text = "DOW" Or cmbTipoVar.Text = "ASCII" Or cmbTipoVar.Text = "BIT_STR" Or cmbTipoVar.Text = "BIT_OBJ") = False
        End If


        rbNORM.Visible = (cmbTipoVar.Text = "H_ISTO" Or cmbTipoVar.Text = "V_ISTO")
        rbINV.Visible = (cmbTipoVar.Text = "H_ISTO" Or cmbTipoVar.Text = "V_ISTO")
        If (cmbTipoVar.Text = "H_ISTO" Or cmbTipoVar.Text = "V_ISTO") Then
            ' The 3D histogram panel needs both a histogram type and a Microprocessore string
            ' containing "ARM,SERIES_700".
            PanelIsto3D.Visible = Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_700")
        Else
            PanelIsto3D.Visible = False
        End If

        PanelMovingOBJ.Visible = (cmbTipoVar.Text = "MOVING_OBJ")

        ' ENA is forced off for HEXA, and for the internal PLC port unless the address area starts
        ' with DATA.
        If cmbTipoVar.Text = "HEXA" Or (Terminale.Plc AndAlso cmbComPort.Text = "INTERNAL" AndAlso Not cmbIndirizzoVar.Text.StartsWith("DATA")) Then
            chkENA.Enabled = False
            chkENA.Checked = False
        Else
            ' The order matters here. Enabled is read before it is reassigned, so ENA becomes
            ' ticked by default only when it changes from disabled to enabled; a box that was
            ' already enabled keeps the user's choice.
            If Not chkENA.Enabled And Implementazione.Contains("ENA") Then chkENA.Checked = True
            chkENA.Enabled = Implementazione.Contains("ENA")
            If Not Implementazione.Contains("ENA") Then chkENA.Checked = False
        End If

        Dim Enab As Boolean = Not (Terminale.CanOpen Or Terminale.Micro36109) AndAlso Implementazione.Contains("RFS")
        chkRFS.Enabled = Enab
        ' Unlike the other options, RFS is forced ticked, not cleared, when it cannot be edited.
        If Not Enab Then chkRFS.Checked = True

        Enab = Not (Terminale.CanOpen) And Implementazione.Contains("INIBIT")
        chkINIBIT.Visible = Enab
        If Not Enab Then chkINIBIT.Checked = False

        Enab = Terminale.CanOpen And Implementazione.Contains("PWD")
        chkPWD.Visible = Enab
        chkPWD.Enabled = Implementazione.Contains("ENA")
        ' PWD is cleared unless the terminal is CanOpen and the entry contains both PWD and ENA.
        If Not Enab Or Not Implementazione.Contains("ENA") Then chkPWD.Checked = False

        ' SWAP and RIC are never shown together. With option 13 in PLC-terminal mode only SWAP is
        ' offered; otherwise RIC follows Terminale.Var_Attr.
        If Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
            chkSWAP.Visible = True
            chkRIC.Visible = False
            chkRIC.Checked = False
        Else
            chkSWAP.Visible = False
            chkSWAP.Checked = False
            chkRIC.Visible = Terminale.Var_Attr.Contains("RIC")
            If Not Terminale.Var_Attr.Contains("RIC") Then chkRIC.Checked = False
        End If

        Enab = Terminale.Display.ToUpper = "GRAPHIC" And (cmbTipoVar.Text = "BIT_STR" Or cmbTipoVar.Text = "BIT_OBJ") And Implementazione.Contains("IMM")
        chkIMM.Enabled = Enab
        If Not Enab Then chkIMM.Checked = False
        chkOMR_HEX.Enabled = Terminale.Var_Attr.Contains("OMR_HEX")
        If Not chkOMR_HEX.Enabled Then chkOMR_HEX.Checked = False

        chkHIDDEN.Visible = (Terminale.Display.ToUpper = "GRAPHIC" AndAlso Terminale.Microprocessore.Contains("ARM,SERIES"))
        chkHIDDEN.Enabled = (Terminale.Display.ToUpper = "GRAPHIC" AndAlso Terminale.Microprocessore.Contains("ARM,SERIES"))
        ' HIDDEN is cleared only on a graphic display without an ARM series processor; on other
        ' displays the tick is left as it is.
        If Terminale.Display.ToUpper = "GRAPHIC" AndAlso Not Terminale.Microprocessore.Contains("ARM,SERIES") Then chkHIDDEN.Checked = False

        chkINDEX.Enabled = Implementazione.Contains("IND")
        If Not Implementazione.Contains("IND") Then chkINDEX.Checked = False
        chkENG.Enabled = Implementazione.Contains("ENG")
        If Not Implementazione.Contains("ENG") Then chkENG.Checked = False

        chkSCALE.Visible = Terminale.Plc
        chkSCALE.Enabled = Implementazione.Contains("CAL")
        If Not Implementazione.Contains("CAL") Then chkSCALE.Checked = False

        ' When both conditions are false, all axis-division controls are hidden and the Y label
        ' falls back to caption 282.
        If Not Terminale.Plc And (Not Terminale.Opzioni(10)) Then
            lblDivAsseX.Visible = False
            cmbDivAsseX.Visible = False
            lblDivAsseY.Visible = False
            cmbDivAsseY.Visible = False
            lblDivAsseY.Text = ResourcesLang(282) & " :"
        Else
            lblDivAsseX.Visible = (Terminale.Display.ToUpper = "GRAPHIC" And (cmbTipoVar.Text.Contains("GRAPH") Or cmbTipoVar.Text.Contains("TACHI") Or cmbTipoVar.Text.Contains("QUADRANT")))
            cmbDivAsseX.Visible = (Terminale.Display.ToUpper = "GRAPHIC" And (cmbTipoVar.Text.Contains("GRAPH") Or cmbTipoVar.Text.Contains("TACHI") Or cmbTipoVar.Text.Contains("QUADRANT")))
            ' For TACHI types the Y divisions appear only when NumColors is not 65536. GRAPH types
            ' show them on any graphic display.
            lblDivAsseY.Visible = Terminale.Display.ToUpper = "GRAPHIC" And ( _
                cmbTipoVar.Text.Contains("GRAPH") Or _
                (cmbTipoVar.Text.Contains("TACHI") AndAlso NumColors <> 65536))
            cmbDivAsseY.Visible = Terminale.Display.ToUpper = "GRAPHIC" And ( _
                cmbTipoVar.Text.Contains("GRAPH") Or _
                (cmbTipoVar.Text.Contains("TACHI") AndAlso NumColors <> 65536))

            ' In this branch the Y label takes caption 584 for TACHI types and 282 otherwise.
            lblDivAsseY.Text = IIf(cmbTipoVar.Text.Contains("TACHI"), ResourcesLang(584), ResourcesLang(282)) & " :"
        End If

        lblPixel.Visible = ((cmbTipoVar.Text.Contains("TACHI") And Terminale.DisplayColori) AndAlso NumColors <> 65536)

        lblNumCurve.Visible = (Terminale.Display.ToUpper = "GRAPHIC" And cmbTipoVar.Text.Contains("GRAPH"))
        cmbNumCurve.Visible = (Terminale.Display.ToUpper = "GRAPHIC" And cmbTipoVar.Text.Contains("GRAPH"))

        If Terminale.Display.ToUpper = "GRAPHIC" And cmbTipoVar.Text.Contains("GRAPH") Then
            lblUpdateTime.Visible = Not (cmbTipoVar.Text = "GRAPH_GAUSS")
            cmbUpdateTime.Visible = Not (cmbTipoVar.Text = "GRAPH_GAUSS")
            lblNumRef.Visible = Not (cmbTipoVar.Text = "GRAPH_GAUSS")
            cmbNumRef.Visible = Not (cmbTipoVar.Text = "GRAPH_GAUSS")
            lblUDM_UpdateTime.Visible = cmbTipoVar.Text = "GRAPH"
            ' GRAPH_GAUSS forces reference index 0, which AggiornaRiferimenti treats as no
            ' reference fields.
            If cmbTipoVar.Text = "GRAPH_GAUSS" Then cmbNumRef.SelectedIndex = 0
            If cmbTipoVar.Text = "GRAPH_XY" Then lblUpdateTime.Text = ResourcesLang(583) & " :" Else lblUpdateTime.Text = "Update Time :"
        Else
            ' Outside graphic GRAPH types, the update-time controls are used only by ROTATING_OBJ,
            ' and the reference count is always hidden.
            lblUpdateTime.Visible = cmbTipoVar.Text = "ROTATING_OBJ"
            cmbUpdateTime.Visible = cmbTipoVar.Text = "ROTATING_OBJ"
            lblUDM_UpdateTime.Visible = cmbTipoVar.Text = "ROTATING_OBJ"
            lblNumRef.Visible = False
            cmbNumRef.Visible = False
        End If


        lblBitIndex.Visible = (cmbTipoVar.Text = "BIT_STR" Or cmbTipoVar.Text = "BIT_OBJ")
        cmbBitIndex.Visible = (cmbTipoVar.Text = "BIT_STR" Or cmbTipoVar.Text = "BIT_OBJ")
        ' The string editor serves BIT_STR, STR, and TACHI when NumColors is not 65536. The image
        ' editor serves the object types.
        tsbEditorStringhe.Enabled = (cmbTipoVar.Text = "BIT_STR" Or cmbTipoVar.Text = "STR") Or (cmbTipoVar.Text = "TACHI" AndAlso NumColors <> 65536)
        tsbEditorImmagini.Enabled = (cmbTipoVar.Text = "BIT_OBJ" Or cmbTipoVar.Text = "OBJ" Or cmbTipoVar.Text = "ANI_OBJ" Or cmbTipoVar.Text = "MOVING_OBJ" Or cmbTipoVar.Text = "ROTATING_OBJ")

        If VERSIONE_PROGRAMMA = 1 Then
            tsbVarEsterne.Visible = False
            tsbVarEsterne.Enabled = False
        Else
            tsbVarEsterne.Visible = True
            tsbVarEsterne.Enabled = (Terminale.Plc AndAlso Terminale.LadderInterpretato)
        End If

        If cmbTipoVar.Text = "GRAPH_XY" Then
            ' For GRAPH_XY the index group depends on an update time of "0", not on chkINDEX, and
            ' the element count gives way to the data-read help label.
            GroupBoxIndex.Visible = (cmbUpdateTime.Text = "0")
            lblNumElementi.Visible = False
            txtNumElementi.Visible = False
            lblHelpDataRead.Visible = True
        Else
            ' These group boxes read the checkboxes after the keyword checks above have cleared
            ' any unsupported option. A type without IND, ENG or CAL therefore also hides its
            ' group.
            GroupBoxIndex.Visible = chkINDEX.Checked
            lblNumElementi.Visible = True
            txtNumElementi.Visible = True
            lblHelpDataRead.Visible = False
        End If
        GroupBoxENG.Visible = chkENG.Checked
        GroupBoxSCALE.Visible = chkSCALE.Checked

    End Sub

    ''' <summary>
    ''' The symbol, comment and browse controls share one flag. It is True only on a PLC terminal
    ''' with the INTERNAL port, a type other than DATE, TIME or DOW, and area DATA, TIMER or
    ''' COUNTER. In every other case the flag stays False and those controls are hidden.
    ''' </summary>
    Private Sub VisualizzaIndSimbComm()
        Dim Enable As Boolean = False

        If Terminale.Plc And cmbComPort.Text = "INTERNAL" Then
            If cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" Or cmbTipoVar.Text = "DOW" Then
                Enable = False
            Else
                Enable = (cmbIndirizzoVar.Text = "DATA" Or cmbIndirizzoVar.Text = "TIMER" Or cmbIndirizzoVar.Text = "COUNTER")
            End If
            txtIndirizzoVar.Visible = Enable

            ' In internal-PLC mode the address box moves to the symbol button's position and
            ' narrows to 53. Otherwise it takes the symbol box's left edge and width.
            txtIndirizzoVar.Left = btnScriviSimb.Left
            txtIndirizzoVar.Width = 53
        Else
            If cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" Or cmbTipoVar.Text = "DOW" Then
                txtIndirizzoVar.Visible = False
            Else
                txtIndirizzoVar.Visible = True
            End If

            txtIndirizzoVar.Left = txtSimbolico.Left
            txtIndirizzoVar.Width = txtSimbolico.Width
        End If
        btnScriviNomeInSimbolico.Visible = Enable
        btnSfogliaData.Visible = Enable
        lblSimbolico.Visible = Enable
        txtSimbolico.Visible = Enable
        btnScriviSimb.Visible = Enable
        lblCommento.Visible = Enable
        txtCommento.Visible = Enable
        btnSalvaComm.Visible = Enable
    End Sub

    ''' <summary>
    ''' Handles both INDEX and ENG. Ticking ENG clears SCALE, which can fire
    ''' chkSCALE_CheckedChanged, so the refresh may run more than once.
    ''' </summary>
    Private Sub chkENG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkINDEX.CheckedChanged, chkENG.CheckedChanged
        If chkENG.Checked Then
            chkSCALE.Checked = False
        End If
        VisualizzaOggetti(SelectVar)
    End Sub

    Private Sub chkSCALE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSCALE.CheckedChanged
        ' ENG and SCALE exclude each other: ticking SCALE clears ENG before the layout is rebuilt.
        If chkSCALE.Checked Then
            chkENG.Checked = False
        End If
        VisualizzaOggetti(SelectVar)
    End Sub

    Private Sub chkRIC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRIC.CheckedChanged
        lblIndStrumento.Visible = chkRIC.Checked
        txtIndStrumento.Visible = chkRIC.Checked
    End Sub

    Private Sub chkREM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkREM.CheckedChanged
        ' A fixed "Minimo,Massimo" string is passed instead of the type's entry. After that, both
        ' REM limits reset to "00" and both plain limits reset to "0".
        AggiornaViewREM("Minimo,Massimo")
        txtMinREM.Text = "00"
        txtMaxREM.Text = "00"
        txtMinimo.Text = "0"
        txtMassimo.Text = "0"
    End Sub

    Private Sub AggiornaRiferimenti()
        ' The first N reference fields are shown for SelectedIndex N, up to two. For example,
        ' index 1 shows only Ref0, and -1 or 0 shows neither.
        lblRef0.Visible = cmbNumRef.SelectedIndex > 0
        txtRef0.Visible = cmbNumRef.SelectedIndex > 0
        lblRef1.Visible = cmbNumRef.SelectedIndex > 1
        txtRef1.Visible = cmbNumRef.SelectedIndex > 1
    End Sub

End Class
