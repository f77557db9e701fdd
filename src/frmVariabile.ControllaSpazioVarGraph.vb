' Checks whether a variable placed at a given X/Y on a graphic page fits inside the terminal's
' display area, and fills the "copy variable" combo with compatible variables.
' ControllaSpazioNecessarioVarGraph sizes object-type variables from their stored Ref_0/Ref_1 and
' accepts graph-type variables without a check. It sizes every other type by measuring sample text
' through CalcolaAltezzaTesto and CalcolaLarghezzaTesto, then reads the width back from the shared
' LarghezzaFont and the per-character tables W_Char and Width_Char. When the variable overflows,
' it shows a warning naming the page, and the object when one is given, and returns False.
' VisualizzaCopiaVar shows the copy controls only when at least one other variable passes the
' current type or filter rules.
Option Compare Text

Imports System.Text

Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Returns True when the variable fits at Ref_X/Ref_Y. A negative IdObjPagina means no page
    ''' object exists yet: the size comes from frmSceltaVariabile.cmbGrandezza and the warning
    ''' leaves out the object line.
    ''' </summary>
    Public Function ControllaSpazioNecessarioVarGraph(ByVal IdPagina As Integer, ByVal IdObjPagina As Integer, ByVal IdSelectedVar As Integer, ByVal IdSelectedFont As Integer,
                                                      ByVal Ref_X As Integer, ByVal Ref_Y As Integer) As Boolean

        Dim Grandezza As String
        Dim LarghezzaVar As Integer
        Dim LarghezzaMax As Integer = 0
        Dim StringaMax As String = String.Empty
        ' Stays 11 unless a STR, BIT_STR or ASCII variable with a font above zero sets it to 2
        ' below.
        Dim TipoFont As Integer = 11
        Dim Stringa As String = String.Empty
        Dim NumStringa As String
        Dim LingM As Integer
        Dim Ind As Integer
        Dim StringaVisualizz As String
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer

        Select Case ElencoVariabili(IdSelectedVar).TipoVar
            Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"

                ' Ref_0 and Ref_1 act as the object's width and height. For example, Ref_X 700
                ' with Ref_0 150 against XMax 800 gives 850 > 800, so the warning is shown.
                If CInt(ElencoVariabili(IdSelectedVar).Ref_0) + Ref_X > Terminale.XMax _
                    Or CInt(ElencoVariabili(IdSelectedVar).Ref_1) + Ref_Y > Terminale.YMax Then

                    If IdObjPagina < 0 Then

                        MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & ResourcesLang(15) & " : " & IdPagina.ToString &
                                        vbCrLf & "X : " & Ref_X.ToString & " + Width  : " & CInt(ElencoVariabili(IdSelectedVar).Ref_0).ToString & " >> Max X : " & Terminale.XMax.ToString &
                                        vbCrLf & "Y : " & Ref_Y.ToString & " + Height : " & CInt(ElencoVariabili(IdSelectedVar).Ref_1).ToString & " >> Max Y : " & Terminale.YMax.ToString,
                                            ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & ResourcesLang(15) & " : " & IdPagina.ToString & " - " & ResourcesLang(562) & " : " & IdObjPagina.ToString &
                                        " [" & NomiTools(PaginaGraph(IdPagina).Oggetto(IdObjPagina).Tipo) & "]" &
                                        vbCrLf & "X : " & Ref_X.ToString & " + Width  : " & CInt(ElencoVariabili(IdSelectedVar).Ref_0).ToString & " >> Max X : " & Terminale.XMax.ToString &
                                        vbCrLf & "Y : " & Ref_Y.ToString & " + Height : " & CInt(ElencoVariabili(IdSelectedVar).Ref_1).ToString & " >> Max Y : " & Terminale.YMax.ToString,
                                            ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    Return False
                Else
                    Return True
                End If
            ' Graph-style variables are accepted here without any size check.
            Case "GRAPH", "GRAPH_XY", "GRAPH_GAUSS", "H_ISTO", "V_ISTO", "TACHI", "QUADRANT", "SLIDE"
                Return True

                '---------------------------------------------------------------------------------------
            Case Else


                ' LarghezzaVar is used as a character count: strings are cut or padded to it and
                ' StrDup repeats a sample character that many times.
                LarghezzaVar = CalcolaLunghezzaVariabile(IdSelectedVar)

                If IdObjPagina < 0 Then
                    ' Grandezza is read by position: the digit at index 1 is the scale passed to
                    ' CalcolaLarghezzaTesto, the digit at index 2 multiplies the height, and a
                    ' leading "D" triggers the fixed 32 argument for fonts 1 and 2. CInt fails if
                    ' those characters are not digits.
                    Grandezza = frmSceltaVariabile.cmbGrandezza.Text
                Else
                    Grandezza = PaginaGraph(IdPagina).Oggetto(IdObjPagina).Grandezza
                End If

                '/// Ricerca Massima
                '----------------------
                If IdSelectedFont > 0 AndAlso (ElencoVariabili(IdSelectedVar).TipoVar = "STR" OrElse ElencoVariabili(IdSelectedVar).TipoVar = "BIT_STR") Then

                    ' If NumColors is not 65536, nothing is measured here and control drops to the
                    ' generic sizing further down, still with TipoFont 2.
                    TipoFont = 2
                    If NumColors = 65536 AndAlso IdSelectedFont > 0 Then

                        AltezzaFont = CalcolaAltezzaTesto(IdSelectedFont, Grandezza, TipoFont)

                        '///  Variabile stringa
                        '-----------------------

                        For LingM = 0 To Lingue.Count - 1

                            ' For each language, every candidate text is cut or padded to
                            ' LarghezzaVar characters and measured, and the widest result is kept.
                            ' For example, with LarghezzaVar 4, "ON" becomes "ON  " and "RUNNING"
                            ' becomes "RUNN".
                            If ElencoVariabili(IdSelectedVar).TipoVar = "BIT_STR" Then

                                ' A BIT_STR has two candidates per language: the ElencoStringheV
                                ' and ElencoStringheF entries at Bit_Index.
                                For Ind = 0 To 1
                                    StringaVisualizz = String.Empty
                                    If Ind = 0 Then
                                        StringaVisualizz = ElencoVariabili(IdSelectedVar).LingueStr(LingM).ElencoStringheV(CInt(ElencoVariabili(IdSelectedVar).Bit_Index))
                                    Else
                                        StringaVisualizz = ElencoVariabili(IdSelectedVar).LingueStr(LingM).ElencoStringheF(CInt(ElencoVariabili(IdSelectedVar).Bit_Index))
                                    End If

                                    If StringaVisualizz.Length > LarghezzaVar Then
                                        NumStringa = StringaVisualizz.Substring(0, LarghezzaVar)
                                    Else
                                        NumStringa = StringaVisualizz.PadRight(LarghezzaVar, CChar(" "))
                                    End If
                                    CalcolaLarghezzaTesto(NumStringa, If(Terminale.DisplayColori, IdSelectedFont, 0), CInt(Grandezza.Substring(1, 1)), TipoFont)

                                    If LarghezzaFont > LarghezzaMax Then
                                        LarghezzaMax = LarghezzaFont
                                        StringaMax = NumStringa
                                    End If
                                Next
                            Else
                                ' A plain STR measures every entry of ElencoStringheV.
                                For J = 0 To ElencoVariabili(IdSelectedVar).LingueStr(LingM).ElencoStringheV.Count - 1

                                    If ElencoVariabili(IdSelectedVar).LingueStr(LingM).ElencoStringheV(J).Length > LarghezzaVar Then
                                        NumStringa = ElencoVariabili(IdSelectedVar).LingueStr(LingM).ElencoStringheV(J).Substring(0, LarghezzaVar)
                                    Else
                                        NumStringa = ElencoVariabili(IdSelectedVar).LingueStr(LingM).ElencoStringheV(J).PadRight(LarghezzaVar, CChar(" "))
                                    End If
                                    CalcolaLarghezzaTesto(NumStringa, If(Terminale.DisplayColori, IdSelectedFont, 0), CInt(Grandezza.Substring(1, 1)), TipoFont)

                                    If LarghezzaFont > LarghezzaMax Then
                                        LarghezzaMax = LarghezzaFont
                                        StringaMax = NumStringa
                                    End If
                                Next
                            End If

                        Next

                        ' Each measurement overwrites LarghezzaFont, so the kept maximum is
                        ' written back before the space check. If the maximum stays 0, the generic
                        ' "0"/"V" sizing below runs instead.
                        If LarghezzaMax > 0 Then
                            LarghezzaFont = LarghezzaMax
                            GoTo ControlloSpazio
                        End If
                    End If
                    '----------------------
                ElseIf IdSelectedFont > 0 AndAlso ElencoVariabili(IdSelectedVar).TipoVar = "ASCII" Then

                    ' An ASCII variable can show any character, so the widest single glyph is
                    ' found and then LarghezzaVar copies of it are measured. For example, if code
                    ' 77 is widest and LarghezzaVar is 5, "MMMMM" is measured.
                    TipoFont = 2

                    If NumColors = 65536 AndAlso IdSelectedFont > 0 Then

                        AltezzaFont = CalcolaAltezzaTesto(IdSelectedFont, Grandezza, TipoFont)
                        ' Measuring an empty string comes before the scan of W_Char, which is read
                        ' right after this call.
                        CalcolaLarghezzaTesto(String.Empty, IdSelectedFont, CInt(Grandezza.Substring(1, 1)), TipoFont)

                        For K = 0 To W_Char.Count - 1

                            If W_Char(K) > LarghezzaMax Then
                                LarghezzaMax = W_Char(K)
                                ' The table index is used as the character code.
                                StringaMax = Chr(K)
                            End If
                        Next
                    Else

                        ' Height is the base height times the digit at index 2 of Grandezza,
                        ' halved with integer division. For example, base 16 and digit 3 give 48 \
                        ' 2 = 24.
                        AltezzaFont = (CalcolaAltezzaTesto(If(Terminale.DisplayColori, IdSelectedFont, 0), Grandezza, TipoFont) * CInt(Grandezza.Substring(2, 1))) \ 2

                        CalcolaLarghezzaTesto(String.Empty, If(Terminale.DisplayColori, IdSelectedFont, 0), CInt(Grandezza.Substring(1, 1)), TipoFont)

                        ' Without 65536 colors, the table for the chosen font is scanned, or table
                        ' 0 when the terminal has no colour display.
                        For L = 0 To Width_Char(If(Terminale.DisplayColori, IdSelectedFont, 0)).Count - 1

                            If Width_Char(If(Terminale.DisplayColori, IdSelectedFont, 0))(L) > LarghezzaMax Then
                                LarghezzaMax = Width_Char(If(Terminale.DisplayColori, IdSelectedFont, 0))(L)
                                StringaMax = Chr(L)
                            End If
                        Next
                    End If

                    ' Fonts 1 and 2 with a "D" size are measured with the fixed 32 argument in
                    ' place of the size digit.
                    If NumColors = 65536 AndAlso (IdSelectedFont = 1 OrElse IdSelectedFont = 2) AndAlso Grandezza.StartsWith("D") Then
                        CalcolaLarghezzaTesto(StrDup(LarghezzaVar, StringaMax), IdSelectedFont, 32, TipoFont)
                    Else
                        CalcolaLarghezzaTesto(StrDup(LarghezzaVar, StringaMax), If(Terminale.DisplayColori, IdSelectedFont, 0), CInt(Grandezza.Substring(1, 1)), TipoFont)
                    End If
                    GoTo ControlloSpazio
                End If

                ' Default sizing for all remaining types: LarghezzaVar zeros at 65536 colors with
                ' a font, otherwise LarghezzaVar "V" characters. For example, LarghezzaVar 6
                ' measures "000000".
                If NumColors = 65536 AndAlso IdSelectedFont > 0 Then
                    AltezzaFont = CalcolaAltezzaTesto(If(Terminale.DisplayColori, IdSelectedFont, 0), Grandezza, TipoFont)

                    If (IdSelectedFont = 1 OrElse IdSelectedFont = 2) AndAlso Grandezza.StartsWith("D") Then
                        CalcolaLarghezzaTesto(StrDup(LarghezzaVar, "0"), IdSelectedFont, 32, TipoFont)
                    Else
                        CalcolaLarghezzaTesto(StrDup(LarghezzaVar, "0"), IdSelectedFont, CInt(Grandezza.Substring(1, 1)), TipoFont)
                    End If
                Else
                    AltezzaFont = (CalcolaAltezzaTesto(If(Terminale.DisplayColori, IdSelectedFont, 0), Grandezza, TipoFont) * CInt(Grandezza.Substring(2, 1))) \ 2

                    CalcolaLarghezzaTesto(StrDup(LarghezzaVar, "V"), If(Terminale.DisplayColori, IdSelectedFont, 0), CInt(Grandezza.Substring(1, 1)), TipoFont)
                End If

' Every measuring path arrives here with LarghezzaFont and AltezzaFont holding the sizes to test.
ControlloSpazio:
                ' For example, Ref_Y 460 with AltezzaFont 24 against YMax 480 gives 484 > 480,
                ' which fails.
                If LarghezzaFont + Ref_X > Terminale.XMax Or
               AltezzaFont + Ref_Y > Terminale.YMax Then

                    If IdObjPagina < 0 Then

                        MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & ResourcesLang(15) & " : " & IdPagina.ToString &
                                        vbCrLf & "X : " & Ref_X.ToString & " + Width  : " & LarghezzaFont.ToString() & " >> Max X : " & Terminale.XMax.ToString() &
                                        vbCrLf & "Y : " & Ref_Y.ToString & " + Height : " & AltezzaFont.ToString() & " >> Max Y : " & Terminale.YMax.ToString,
                                        ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        ' With a page object, the warning also shows the object index and its tool
                        ' name from NomiTools.
                        MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & ResourcesLang(15) & " : " & IdPagina.ToString & " - " & ResourcesLang(562) & " : " & IdObjPagina.ToString &
                                        " [" & NomiTools(PaginaGraph(IdPagina).Oggetto(IdObjPagina).Tipo) & "]" &
                                        vbCrLf & "X : " & Ref_X.ToString & " + Width  : " & LarghezzaFont.ToString() & " >> Max X : " & Terminale.XMax.ToString() &
                                        vbCrLf & "Y : " & Ref_Y.ToString & " + Height : " & AltezzaFont.ToString() & " >> Max Y : " & Terminale.YMax.ToString,
                                         ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    Return False
                Else
                    Return True
                End If

        End Select

    End Function


    '-------------------------------------------------

    Private Sub VisualizzaCopiaVar()

        ' The copy controls are hidden when no other variable exists: either the only variable is
        ' the one being edited, or a new variable is being made and the list is empty.
        If (SelectVar >= 0 AndAlso ElencoVariabili.Count <= 1) Or
           (SelectVar < 0 AndAlso ElencoVariabili.Count <= 0) Then
            lblCopiaVar.Visible = False
            cmbCopiaVar.Visible = False
            btnCopiaVar.Visible = False
        Else
            lblCopiaVar.Visible = True
            cmbCopiaVar.Visible = True
            btnCopiaVar.Visible = True

            cmbCopiaVar.Items.Clear()

            For Each VarStruct In ElencoVariabili
                ' The variable being edited is matched by IdVar and left out, so it cannot be
                ' copied onto itself.
                If SelectVar < 0 OrElse VarStruct.IdVar <> SelectVar Then
                    Dim Elenco As String = VarStruct.IdVar.ToString & " : " & VarStruct.Nome & " [" & VarStruct.TipoVar & "] - " & VarStruct.Descrizione

                    ' For string and object types, only variables whose type equals the current
                    ' type exactly are offered.
                    If cmbTipoVar.Text.Contains("STR") Or cmbTipoVar.Text.Contains("OBJ") Then
                        If VarStruct.TipoVar = cmbTipoVar.Text Then cmbCopiaVar.Items.Add(Elenco)
                    Else
                        ' On a text display, every other variable is offered.
                        If Terminale.Display.ToUpper = "TEXT" Then
                            cmbCopiaVar.Items.Add(Elenco)
                        Else
                            If FiltroVar = String.Empty Then '  visualizza tutte le variabili
                                If ControllaVarForm(VarStruct.TipoVar, VarStruct.TipoVar.Length) Then

                                    Select Case VarStruct.TipoVar

                                        ' Graph and object variables are never offered while the
                                        ' filter is empty and the type is not a string or object
                                        ' type.
                                        Case "GRAPH", "GRAPH_XY", "GRAPH_GAUSS", "H_ISTO", "V_ISTO", "TACHI", "QUADRANT", "SLIDE" : Continue For
                                        Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ" : Continue For
                                        Case Else
                                            Dim iX As Integer

                                            ' Entries of ElencoTipiVar are read as "TYPE=..."; the
                                            ' variable is offered only if its type's entry
                                            ' contains GRAF_VAR or BOTH.
                                            For Each Tipo As String In ElencoTipiVar
                                                iX = Tipo.IndexOf("=")

                                                If Tipo.Substring(0, iX) = VarStruct.TipoVar Then
                                                    If Tipo.Contains("GRAF_VAR") Or Tipo.Contains("BOTH") Then cmbCopiaVar.Items.Add(Elenco)
                                                    Exit For
                                                End If
                                            Next
                                    End Select
                                End If
                            Else
                                ' Spaces in the filter become underscores, so "BIT STR" matches
                                ' "BIT_STR". This Contains test is case-sensitive.
                                If VarStruct.TipoVar.Contains(FiltroVar.Replace(" "c, "_"c)) Then cmbCopiaVar.Items.Add(Elenco)
                            End If
                        End If
                    End If
                End If

            Next

            ' When the filters leave nothing, the controls are hidden again. Otherwise the first
            ' entry is selected, so the combo always holds a choice while it is visible.
            If cmbCopiaVar.Items.Count <= 0 Then
                lblCopiaVar.Visible = False
                cmbCopiaVar.Visible = False
                btnCopiaVar.Visible = False
            Else
                cmbCopiaVar.SelectedIndex = 0

            End If
        End If
    End Sub
End Class
