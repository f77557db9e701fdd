' Sets the captions, icons, enabled and visible states of the menus, toolbars and toolbox of
' MDIMain for the current SelectView value and the loaded Terminale. The state is shared
' module-wide: SelectView picks the view, and the Terminale flags (Programmazione, Plc, Display,
' Key, Opzioni, CanOpen) narrow which tools apply. CambiaVisualizzazioneDisplay sets the
' view-specific texts first and copies them to the context menu only afterwards. It then sets
' states, switches the ladder view and calls AggiornaDisplay last, once every control is
' configured. TextMenuMain supplies the generic insert/add/delete/cut/copy/paste captions for the
' view-2 programming and fallback branches. Option Compare Text makes the string = and <>
' comparisons in this file case-insensitive.
Option Compare Text
#Region "IMPORT"
Imports System.Security.Cryptography

Imports System.Drawing.Printing

Imports System.Reflection
#End Region

Partial Module Funzioni_Programma

#Region "PROCEDURE GENERALI"

#Region "TESTI INTERFACCIA PRINCIPALE"


    ''' <summary>
    ''' Branches on SelectView: 0 and 1 use fixed resource pairs (143/15 and 144/16), 2 depends on
    ''' Terminale.Programmazione, and every other value, 3 included, takes the 1000-series branch.
    ''' The context-menu captions further down are copied from the main-menu captions, so the branch
    ''' texts must be assigned before that copy.
    ''' </summary>
    Sub CambiaVisualizzazioneDisplay()
        With MDIMain
            If SelectView = 0 Then
                .tslOggettoSelezionato.Image = .ImageListIcone16x16.Images(1)
                .tslOggettoSelezionato.Text = ResourcesLang(143) & " :"

                ' The leading "&" makes the following character the menu access key. The tooltip
                ' texts below are built from the same resources without it.
                .tsmInserisci.Text = "&" & ResourcesLang(20) & " " & ResourcesLang(15)
                .tsmAggiungi.Text = "&" & ResourcesLang(21) & " " & ResourcesLang(15)
                .tsmAggiungiX.Text = "&" & ResourcesLang(22) & " " & ResourcesLang(143)
                .tsmCancella.Text = "&" & ResourcesLang(23) & " " & ResourcesLang(15)

                .tsbInserisci.ToolTipText = ResourcesLang(20) & " " & ResourcesLang(15)
                .tsbAggiungi.ToolTipText = ResourcesLang(21) & " " & ResourcesLang(15)
                .tsbAggiungiX.ToolTipText = ResourcesLang(22) & " " & ResourcesLang(143)
                .tsbCancella.ToolTipText = ResourcesLang(23) & " " & ResourcesLang(15)

                .tsmTagliaPagina.Text = "&" & ResourcesLang(522)
                .tsmCopiaPagina.Text = "&" & ResourcesLang(523)
                .tsmIncollaPagina.Text = "&" & ResourcesLang(524)

                .tsbTagliaPagina.ToolTipText = ResourcesLang(522)
                .tsbCopiaPagina.ToolTipText = ResourcesLang(523)
                .tsbIncollaPagina.ToolTipText = ResourcesLang(524)
                .tsmiOpzioniPagina.Text = ResourcesLang(92)

                .tsmVai.Text = "&" & ResourcesLang(389)

                .tsmCancellaSelezione.Text = "&" & ResourcesLang(954)
                .tsbCancellaSelezione.Text = ResourcesLang(954)

                .tsmCancellaX.Text = "& X " & ResourcesLang(143)
                .tsbCancellaX.Text = "X " & ResourcesLang(143)
            ElseIf SelectView = 1 Then
                .tslOggettoSelezionato.Image = .ImageListIcone16x16.Images(2)
                .tslOggettoSelezionato.Text = ResourcesLang(144) & " :"

                .tsmInserisci.Text = "&" & ResourcesLang(20) & " " & ResourcesLang(16)
                .tsmAggiungi.Text = "&" & ResourcesLang(21) & " " & ResourcesLang(16)
                .tsmAggiungiX.Text = "&" & ResourcesLang(22) & " " & ResourcesLang(144)
                .tsmCancella.Text = "&" & ResourcesLang(23) & " " & ResourcesLang(16)

                .tsbInserisci.ToolTipText = ResourcesLang(20) & " " & ResourcesLang(16)
                .tsbAggiungi.ToolTipText = ResourcesLang(21) & " " & ResourcesLang(16)
                .tsbAggiungiX.ToolTipText = ResourcesLang(22) & " " & ResourcesLang(144)
                .tsbCancella.ToolTipText = ResourcesLang(23) & " " & ResourcesLang(16)

                .tsmTagliaPagina.Text = "&" & ResourcesLang(525)
                .tsmCopiaPagina.Text = "&" & ResourcesLang(526)
                .tsmIncollaPagina.Text = "&" & ResourcesLang(527)

                .tsbTagliaPagina.ToolTipText = ResourcesLang(525)
                .tsbCopiaPagina.ToolTipText = ResourcesLang(526)
                .tsbIncollaPagina.ToolTipText = ResourcesLang(527)
                .tsmiOpzioniPagina.Text = ResourcesLang(105) & " " & ResourcesLang(16)
                .tsmVai.Text = "&" & ResourcesLang(390)

                .tsmCancellaSelezione.Text = "&" & ResourcesLang(955)
                .tsbCancellaSelezione.Text = ResourcesLang(955)

                .tsmCancellaX.Text = "& X " & ResourcesLang(144)
                .tsbCancellaX.Text = "X " & ResourcesLang(144)
            ElseIf SelectView = 2 Then
                ' In view 2 outside programming mode, the insert/add/delete captions are not
                ' rewritten and keep whatever the previous view set. Those entries are then hidden
                ' or disabled through the ac flag further down.
                If Terminale.Programmazione Then
                    ' Resource 57 becomes the noun for every generic caption, including the
                    ' AggiungiX and CancellaX ones, because SelectView is 2 here.
                    TextMenuMain(57)

                    .tslLadder.Text = ResourcesLang(562) & " :"
                    .tslLadder.Image = .ImageListIcone16x16.Images(5)

                    .tslOggettoSelezionato.Image = .ImageListIcone16x16.Images(5)
                    .tslOggettoSelezionato.Text = ResourcesLang(104) & " :"

                    .tsmiOpzioniPagina.Text = ResourcesLang(665)

                    .tsmVai.Text = "&" & ResourcesLang(680)

                    .tsmCancellaSelezione.Text = "&" & ResourcesLang(956)
                    .tsbCancellaSelezione.Text = ResourcesLang(956)
                Else
                    .tslOggettoSelezionato.Image = .ImageListIcone16x16.Images(3)
                    .tslOggettoSelezionato.Text = ResourcesLang(70) & " :"

                    .tsmiOpzioniPagina.Text = ResourcesLang(606)

                    .tsmVai.Text = "&" & ResourcesLang(24)
                End If
            Else
                ' Reached for SelectView 3 and for any value outside 0–2. When SelectView is 3,
                ' TextMenuMain switches the AggiungiX/CancellaX noun to resource 1003 while the
                ' other captions use 1000.
                TextMenuMain(1000)
                .tslLadder.Text = ResourcesLang(562) & " :"

                .tslLadder.Image = .ImageListIcone16x16.Images(10)
                .tslOggettoSelezionato.Image = .ImageListIcone16x16.Images(10)
                .tslOggettoSelezionato.Text = ResourcesLang(1000) & " :"
                .tsmiOpzioniPagina.Text = ResourcesLang(1009)
                .tsmVai.Text = "&" & ResourcesLang(1010)
                .tsmCancellaSelezione.Text = "&" & ResourcesLang(1011)
                .tsbCancellaSelezione.Text = ResourcesLang(1011)
            End If

            ' And binds tighter than Or, so this reads SelectView = 3 Or (SelectView = 2 And Not
            ' Programmazione). For example, SelectView = 2 with Programmazione = True gives False
            ' Or False, so the entry stays visible.
            .tsmiInserisci.Visible = If(SelectView = 3 Or SelectView = 2 And Not Terminale.Programmazione, False, True)
            .tsmiAggiungi.Visible = If(SelectView = 2 And Not Terminale.Programmazione, False, True)
            .tsmiAggiungiX.Visible = If(SelectView = 3 Or SelectView = 2 And Not Terminale.Programmazione, False, True)
            .tsmiCancella.Visible = If(SelectView = 2 And Not Terminale.Programmazione, False, True)
            .tsmiCancellaX.Visible = If(SelectView = 3 Or SelectView = 2 And Not Terminale.Programmazione, False, True)

            .ToolStripSeparator30.Visible = If(SelectView = 2 And Not Terminale.Programmazione, False, True)
            .ToolStripSeparator61.Visible = If(SelectView = 2 And Not Terminale.Programmazione, False, True)
            .ToolStripSeparator62.Visible = If(SelectView = 2 And Not Terminale.Programmazione, False, True)

            .ToolStripSeparator25.Visible = If(SelectView = 2 Or SelectView = 3, False, True)

            .tscbLingua.Visible = If(SelectView = 2 Or SelectView = 3, False, True)
            .tslFlag.Visible = If(SelectView = 2 Or SelectView = 3, False, True)

            ' Runs after all branches so the context-menu entries mirror the main menu, including
            ' captions left unchanged by the view-2 non-programming branch.
            .tsmiInserisci.Text = .tsmInserisci.Text
            .tsmiAggiungi.Text = .tsmAggiungi.Text
            .tsmiAggiungiX.Text = .tsmAggiungiX.Text
            .tsmiCancella.Text = .tsmCancella.Text
            ' Unlike the other entries, this one prefixes resource 23 directly to the main-menu
            ' caption, which already starts with "& X ".
            .tsmiCancellaX.Text = ResourcesLang(23) & .tsmCancellaX.Text

            .tsmNuovaLista.Visible = Not Terminale.Programmazione

            .tsmGriglia.Enabled = If(SelectView = 2 Or SelectView = 3, False, True)
            .tsmOpzioniPagina.Enabled = If(SelectView = 2 Or SelectView = 3, False, True)
            .tsbOpzioniPagina.Enabled = If(SelectView = 2 Or SelectView = 3, False, True)
            .tsmIncollaInserisci.Enabled = If(SelectView = 2 Or SelectView = 3, True, False)

            .tsmAggiungiVar.Enabled = If(SelectView = 0, True, False)
            ' In a single-line If, every colon-separated statement after Else belongs to the Else
            ' part. The lblPassword hide therefore runs only when SelectView is not 0. In view 0
            ' the delete-variable entry is enabled only while at least one list item is selected.
            If SelectView = 0 Then .tsmCancellaVar.Enabled = If(.lwVariabili.SelectedItems.Count < 1, False, True) Else .tsmCancellaVar.Enabled = False : .lblPassword.Visible = False


            ' The condition is true except for a PLC terminal outside programming mode. In that
            ' case the second panel stays open, view 1 forces the PLC check button on, and the
            ' variable/macro/link buttons are usable only in view 0.
            If Not (Not Terminale.Programmazione AndAlso Terminale.Plc) Then
                .SplitContainerDisplay.Panel2Collapsed = If(SelectView = 1, True, False)

                .CheckButtonVar.Enabled = True
                .CheckButtonMacro.Enabled = True
                .CheckButtonLink.Enabled = True
            Else
                If SelectView = 1 Then .CheckButtonPLC.Checked = True
                .SplitContainerDisplay.Panel2Collapsed = False
                .CheckButtonVar.Enabled = If(SelectView = 0, True, False)
                .CheckButtonMacro.Enabled = If(SelectView = 0, True, False)
                .CheckButtonLink.Enabled = If(SelectView = 0, True, False)
            End If


            ' Placed after the block above so its hiding and disabling override the enabled states
            ' set there. CheckButtonVar is left checked even though it is hidden.
            If VERSIONE_PROGRAMMA = 1 Then
                .CheckButtonVar.Visible = False
                .CheckButtonVar.Checked = True

                .CheckButtonMacro.Visible = False
                .CheckButtonMacro.Enabled = False

                .CheckButtonLink.Visible = False
                .CheckButtonLink.Enabled = False

                .tsmToolTimer.Visible = False
                .tsmToolContatore.Visible = False
                .tsbTimer.Visible = False
                .tsbContatore.Visible = False
            End If

            ' Auto-link and remove-link require at least one defined key and view 0. With no keys
            ' they stay disabled in every view.
            .tsmAutoLink.Enabled = If(Terminale.Key.Count > 0 And SelectView = 0, True, False)
            .tsmRimuoviLink.Enabled = If(Terminale.Key.Count > 0 And SelectView = 0, True, False)

            .tsbAutoLink.Enabled = If(Terminale.Key.Count > 0 And SelectView = 0, True, False)
            .tsbRimuoviLink.Enabled = If(Terminale.Key.Count > 0 And SelectView = 0, True, False)

            ' ac is true only in view 2 outside programming mode. It disables page clipboard,
            ' editing, navigation and zoom controls in one place.
            Dim ac As Boolean = If(SelectView = 2 And Not Terminale.Programmazione, True, False)
            .tsbTagliaPagina.Enabled = Not ac
            .tsbCopiaPagina.Enabled = Not ac
            .tsbIncollaPagina.Enabled = Not ac

            .tsmTagliaPagina.Enabled = Not ac
            .tsmCopiaPagina.Enabled = Not ac
            .tsmIncollaPagina.Enabled = Not ac

            .tslZoom.Visible = Not ac
            .tsbZoomIn.Visible = Not ac
            .tscZoom.Visible = Not ac
            .tsbZoomOut.Visible = Not ac

            ' This separator is assigned again further down from the display type and view. That
            ' later assignment runs last and decides its final visibility.
            .ToolStripSeparator34.Visible = Not ac

            .tsbCancellaX.Enabled = If(SelectView = 3, False, True)
            .tsmCancellaX.Enabled = If(SelectView = 3, False, True)

            .tsbSub.Enabled = If(SelectView = 3, False, True)
            .tsmToolSub.Enabled = If(SelectView = 3, False, True)

            .tsbFunctionBlock.Enabled = If(SelectView = 3, False, True)
            .tsmToolFunctionBlock.Enabled = If(SelectView = 3, False, True)

            ' In view 3 the Sub and FunctionBlock tools have just been disabled. If one of them
            ' was still checked, the toolbar handler is invoked with the cursor button as sender
            ' to switch back to the cursor tool.
            If SelectView = 3 And (.tsmToolSub.Checked Or .tsmToolFunctionBlock.Checked) Then .CambioOggettoLadderToolStripButton(MDIMain.tsbCursore, New EventArgs())

            ' Alignment buttons are off for graphic displays and for views 2 and 3. ToUpper plus
            ' Option Compare Text make the display comparison case-insensitive either way.
            .tsbAllineaSx.Enabled = If(Terminale.Display.ToUpper = "GRAPHIC" Or SelectView = 2 Or SelectView = 3, False, True)
            .tsbAllineaCentro.Enabled = If(Terminale.Display.ToUpper = "GRAPHIC" Or SelectView = 2 Or SelectView = 3, False, True)
            .tsbAllineaDx.Enabled = If(Terminale.Display.ToUpper = "GRAPHIC" Or SelectView = 2 Or SelectView = 3, False, True)

            .tsbVai.Enabled = Not ac
            .tsbInserisci.Enabled = If(SelectView <> 3 AndAlso Not ac, True, False)
            .tsbAggiungi.Enabled = Not ac
            .tsbAggiungiX.Enabled = If(SelectView <> 3 AndAlso Not ac, True, False)
            .tsbCancella.Enabled = Not ac

            .tsmVai.Enabled = Not ac
            .tsmInserisci.Enabled = If(SelectView <> 3 AndAlso Not ac, True, False)
            .tsmAggiungi.Enabled = Not ac
            .tsmAggiungiX.Enabled = If(SelectView <> 3 AndAlso Not ac, True, False)
            .tsmCancella.Enabled = Not ac

            .tsbPrimo.Enabled = Not ac
            .tsbPrecedente.Enabled = Not ac
            .tsbSuccessivo.Enabled = Not ac
            .tsbUltimo.Enabled = Not ac

            .tsmPrimo.Enabled = Not ac
            .tsmPrecedente.Enabled = Not ac
            .tsmSuccessivo.Enabled = Not ac
            .tsmUltimo.Enabled = Not ac

            .tsmSalvaBloccoFunzione.Enabled = If(SelectView = 3, True, False)


            ' Every view change resets the toolbox selection to the cursor.
            .rbCursore.Checked = True

            'TOOLBOX DISPLAY
            Dim ad As Boolean = If(Terminale.Display.ToUpper = "GRAPHIC" And SelectView = 0, True, False)
            ' These graphic-only tools are available only when the display is graphic and the view
            ' is 0.
            .rbVariabile.Visible = ad
            .rbImageList.Visible = ad
            .tsmToolVariabile.Enabled = ad

            .rbHIsto.Visible = ad
            .tsmToolHIstogramma.Enabled = ad

            .rbVIsto.Visible = ad
            .tsmToolVIstogramma.Enabled = ad

            .rbGrafico.Visible = ad
            .tsmToolGrafico.Enabled = ad

            ' A display type of NONE disables text, language, page-setting, address and property
            ' tools in every view.
            .tsmGestioneTesti.Enabled = If(Terminale.Display.ToUpper = "NONE", False, True)
            .tsmLingua.Enabled = If(Terminale.Display.ToUpper = "NONE", False, True)
            .tsmImpostazioniPagine.Enabled = If(Terminale.Display.ToUpper = "NONE", False, True)
            .tsmIndirizziVariabili.Enabled = If(Terminale.Display.ToUpper = "NONE", False, True)
            .tsmFinestraProprieta.Enabled = If(Terminale.Display.ToUpper = "NONE", False, True)

            ' Rich graphic tools are offered only on a graphic display in view 0 and on a terminal
            ' not named DP_120. Each tool then depends on its own terminal capability. The slide
            ' tool is hidden in both branches.
            If Terminale.Display.ToUpper = "GRAPHIC" And SelectView = 0 And Terminale.Nome <> "DP_120" Then
                .rbPulsante.Visible = If(Terminale.Key.Count = 0, True, False)
                .tsmToolPulsanteTouch.Enabled = If(Terminale.Key.Count = 0, True, False)

                .rbTachimetro.Visible = If(Terminale.Opzioni(0), True, False)
                .tsmToolTachimetro.Enabled = If(Terminale.Opzioni(0), True, False)

                .rbSlide.Visible = False
                .tsmToolSlide.Enabled = False
                .tsmToolSlide.Visible = False
                .PanelSeparator5.Visible = False

                .rbMenu.Visible = If(Terminale.CanOpen, True, False)
                .tsmToolMenu.Enabled = If(Terminale.CanOpen, True, False)

                ' String.Contains is an ordinal, case-sensitive method, so Option Compare Text
                ' does not apply here. The drop-down menu also needs a terminal with no keys.
                .rbMenuTendina.Visible = If(Terminale.Microprocessore.Contains("ARM") And Terminale.Key.Count = 0, True, False)
                .tsmToolMenuTendina.Enabled = If(Terminale.Microprocessore.Contains("ARM") And Terminale.Key.Count = 0, True, False)

                .rbQuadrante.Visible = If(Terminale.CanOpen Or Terminale.Opzioni(11), True, False)
                .tsmToolQuadrante.Enabled = If(Terminale.CanOpen Or Terminale.Opzioni(11), True, False)

            Else
                .rbPulsante.Visible = False
                .tsmToolPulsanteTouch.Enabled = False

                .rbTachimetro.Visible = False
                .tsmToolTachimetro.Enabled = False

                .rbSlide.Visible = False
                .tsmToolSlide.Enabled = False
                .tsmToolSlide.Visible = False
                .PanelSeparator5.Visible = False

                .rbMenu.Visible = False
                .tsmToolMenu.Enabled = False

                .rbMenuTendina.Visible = False
                .tsmToolMenuTendina.Enabled = False

                .rbQuadrante.Visible = False
                .tsmToolQuadrante.Enabled = False
            End If

            ' Button spec 5 and the selected-tool status items are hidden for a text display or
            ' views 2 and 3. Spec 3 appears only for a text display in views 0 and 1, and spec 0
            ' only in view 3.
            .GroupCasellaStrumenti.ButtonSpecs(5).Visible = If(Terminale.Display.ToUpper = "TEXT" Or SelectView = 2 Or SelectView = 3, False, True)

            .tslTool.Visible = If(Terminale.Display.ToUpper = "TEXT" Or SelectView = 2 Or SelectView = 3, False, True)
            .tssToolSelezionato.Visible = If(Terminale.Display.ToUpper = "TEXT" Or SelectView = 2 Or SelectView = 3, False, True)
            .ToolStripSeparator34.Visible = If(Terminale.Display.ToUpper = "TEXT" Or SelectView = 2 Or SelectView = 3, False, True)

            .GroupCasellaStrumenti.ButtonSpecs(3).Visible = If(Terminale.Display.ToUpper = "TEXT" And
                                            (SelectView = 0 Or SelectView = 1), True, False)
            .GroupCasellaStrumenti.ButtonSpecs(0).Visible = If(SelectView = 3, True, False)

        End With

        ' As above, And binds first: the ladder view is shown for view 3, and for view 2 only in
        ' programming mode. AggiornaDisplay runs after every control state is final.
        VisualizzazioneLadder(If(SelectView = 3 Or SelectView = 2 And Terminale.Programmazione, True, False))

        AggiornaDisplay()

    End Sub

    ''' <summary>
    ''' Builds the generic captions from verb resources (20, 21, 23 and 12, 13, 14) followed by the
    ''' noun resource IdRes. Tooltips get the same text without the "&amp;" access-key prefix. It
    ''' reads SelectView, so it must run after SelectView is set.
    ''' </summary>
    Sub TextMenuMain(IdRes As Integer)
        With MDIMain
            .tsmInserisci.Text = "&" & ResourcesLang(20) & " " & ResourcesLang(IdRes)
            .tsmAggiungi.Text = "&" & ResourcesLang(21) & " " & ResourcesLang(IdRes)
            .tsmCancella.Text = "&" & ResourcesLang(23) & " " & ResourcesLang(IdRes)

            .tsbInserisci.ToolTipText = ResourcesLang(20) & " " & ResourcesLang(IdRes)
            .tsbAggiungi.ToolTipText = ResourcesLang(21) & " " & ResourcesLang(IdRes)
            .tsbCancella.ToolTipText = ResourcesLang(23) & " " & ResourcesLang(IdRes)

            .tsmTagliaPagina.Text = "&" & ResourcesLang(12) & " " & ResourcesLang(IdRes)
            .tsmCopiaPagina.Text = "&" & ResourcesLang(13) & " " & ResourcesLang(IdRes)
            .tsmIncollaPagina.Text = "&" & ResourcesLang(14) & " " & ResourcesLang(IdRes)

            .tsbTagliaPagina.ToolTipText = ResourcesLang(12) & " " & ResourcesLang(IdRes)
            .tsbCopiaPagina.ToolTipText = ResourcesLang(13) & " " & ResourcesLang(IdRes)
            .tsbIncollaPagina.ToolTipText = ResourcesLang(14) & " " & ResourcesLang(IdRes)


            ' In view 3 the AggiungiX and CancellaX entries use noun 1003 instead of IdRes. For
            ' example, TextMenuMain(1000) in view 3 gives insert/add/delete with resource 1000 but
            ' add-X/delete-X with 1003.
            .tsmAggiungiX.Text = "&" & ResourcesLang(22) & " " & ResourcesLang(If(SelectView = 3, 1003, IdRes))
            .tsbAggiungiX.ToolTipText = ResourcesLang(22) & " " & ResourcesLang(If(SelectView = 3, 1003, IdRes))

            .tsmCancellaX.Text = "& X " & ResourcesLang(If(SelectView = 3, 1003, IdRes))
            .tsbCancellaX.Text = "X " & ResourcesLang(If(SelectView = 3, 1003, IdRes))

        End With
    End Sub

    ''' <summary>
    ''' Splits a comma list without trimming. "a,,b " gives {"a", "", "b "}, a trailing comma gives
    ''' a final empty item, and "" gives one empty item. A comma at index 0 is a separator too,
    ''' so ",a" gives {"", "a"}. A Nothing argument throws on the first
    ''' IndexOf.
    ''' </summary>
    Function RiempiCombo(ByVal ElencoDati As String) As String()
        ' Valori starts as Nothing. Array.Resize creates a new array when given Nothing, so the
        ' first resize yields a one-element array.
        Dim Valori() As String = Nothing
        Dim IZ As Integer = 0
        Dim IPunto As Integer
        ' CounterArray is always one more than the number of items stored so far. After the loop
        ' it equals the final item count.
        Dim CounterArray As Integer = 1
        Do
            ' Searching from IZ skips commas already consumed. After a trailing comma, IZ equals
            ' the string length, and IndexOf with that start index returns -1 instead of throwing,
            ' which ends the loop.
            IPunto = ElencoDati.IndexOf(",", IZ)
            If IPunto >= 0 Then
                ' The array grows by one slot per comma found. Each slot holds the text between
                ' the previous separator and this comma.
                Array.Resize(Valori, CounterArray)
                Valori(CounterArray - 1) = ElencoDati.Substring(IZ, IPunto - IZ)
                IZ = IPunto + 1
                CounterArray += 1
            End If
        Loop While IPunto >= 0
        ' The last item is whatever follows the final comma. Tracing "a,b": the first pass stores
        ' "a" and sets IZ = 2 and CounterArray = 2. The second pass finds no comma, so Valori is
        ' resized to 2 and Valori(1) = "b".
        Array.Resize(Valori, CounterArray)
        ' Substring with a start equal to the length returns an empty string. This is what
        ' produces the final empty item for a trailing comma.
        Valori(CounterArray - 1) = ElencoDati.Substring(IZ)

        Return Valori
    End Function

#End Region



#End Region

End Module
