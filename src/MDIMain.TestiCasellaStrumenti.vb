' Refreshes the captions of the main window's tool panel from the ResourcesLang lookup so that
' labels, grid headers, tooltips, radio buttons and the Krypton group heading follow the current
' language. AggiornaTestiCasellaStrumenti does the full pass over the panel's controls and ends by
' calling AggiornaTestiGroupCasellaStrumenti, which handles the group header, its six button specs
' and the search labels. The smaller method can also run alone when only the header needs
' updating. Both methods write only display text and read existing state: the search counter, the
' language combo, the selected terminal and the debug list name.
Option Compare Text
Imports System.Drawing.Printing
Imports System.CodeDom.Compiler
Imports System.Xml.XPath
Imports ComponentFactory.Krypton.Toolkit


Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Rebuilds the group header texts. It uses the form's CntTrova counter, tscbLingua selection
    ''' and NomeElencoVarDebug, so it should run after those are set.
    ''' </summary>
    Public Sub AggiornaTestiGroupCasellaStrumenti()

        ' CntTrova is shown plus one, so a stored 0 appears as 1.
        lblCntTrova.Text = ResourcesLang(601) & " : " & (CntTrova + 1).ToString
        lblLingua.Text = ResourcesLang(17) & " : " & tscbLingua.Text
        ' Refills the search combo every time the header texts change, so its entries follow the
        ' current language too.
        RiempiComboTrova()

        ' ButtonSpecs are addressed by position 0 to 5, so the group must hold at least six specs
        ' in this order or the indexing throws.
        GroupCasellaStrumenti.ButtonSpecs(0).Text = ResourcesLang(1018)
        GroupCasellaStrumenti.ButtonSpecs(1).Text = ResourcesLang(925)
        GroupCasellaStrumenti.ButtonSpecs(2).Text = ResourcesLang(53)
        GroupCasellaStrumenti.ButtonSpecs(3).Text = ResourcesLang(478)
        GroupCasellaStrumenti.ButtonSpecs(4).Text = ResourcesLang(19)
        GroupCasellaStrumenti.ButtonSpecs(5).Text = ResourcesLang(103)

        ' The heading follows the first checked spec in index order. If none is checked, the
        ' heading keeps whatever text it already had.
        If GroupCasellaStrumenti.ButtonSpecs(0).Checked = ButtonCheckState.Checked Then
            GroupCasellaStrumenti.ValuesPrimary.Heading = ResourcesLang(34) & " : " & ResourcesLang(1018)
        ElseIf GroupCasellaStrumenti.ButtonSpecs(1).Checked = ButtonCheckState.Checked Then
            ' The heading uses entry 926 while the button caption above uses 925, so the two texts
            ' can differ.
            GroupCasellaStrumenti.ValuesPrimary.Heading = ResourcesLang(34) & " : " & ResourcesLang(926)
        ElseIf GroupCasellaStrumenti.ButtonSpecs(2).Checked = ButtonCheckState.Checked Then
            ' Appends the current debug list name, so the heading changes whenever
            ' NomeElencoVarDebug changes and this method is called again.
            GroupCasellaStrumenti.ValuesPrimary.Heading = ResourcesLang(34) & " : " & ResourcesLang(53) & " [" & ResourcesLang(403) & "] : " & NomeElencoVarDebug
        ElseIf GroupCasellaStrumenti.ButtonSpecs(3).Checked = ButtonCheckState.Checked Then
            ' Unlike the other cases, this heading has no ResourcesLang(34) prefix and ends with a
            ' literal shortcut hint.
            GroupCasellaStrumenti.ValuesPrimary.Heading = ResourcesLang(478) & " [CTRL + ...]"
        ElseIf GroupCasellaStrumenti.ButtonSpecs(4).Checked = ButtonCheckState.Checked Then
            GroupCasellaStrumenti.ValuesPrimary.Heading = ResourcesLang(34) & " : " & ResourcesLang(19)
        ElseIf GroupCasellaStrumenti.ButtonSpecs(5).Checked = ButtonCheckState.Checked Then
            GroupCasellaStrumenti.ValuesPrimary.Heading = ResourcesLang(34) & " : " & ResourcesLang(103)
        End If
    End Sub

    ''' <summary>
    ''' Full text refresh for the tool panel. Every list, grid and button is addressed by fixed
    ''' column or control index, so adding, removing or reordering columns in the designer shifts
    ''' which caption lands where.
    ''' </summary>
    Public Sub AggiornaTestiCasellaStrumenti()

        ' Only columns 1 to 8 and 11 are renamed, so columns 0, 9 and 10 keep their designer text.
        ' The list view needs at least 12 columns or this block throws.
        lwVarPagina.Columns(1).Text = ResourcesLang(242)
        lwVarPagina.Columns(2).Text = ResourcesLang(384)
        lwVarPagina.Columns(3).Text = ResourcesLang(272)
        lwVarPagina.Columns(4).Text = ResourcesLang(273)
        lwVarPagina.Columns(5).Text = ResourcesLang(497)
        lwVarPagina.Columns(6).Text = ResourcesLang(274)
        lwVarPagina.Columns(7).Text = ResourcesLang(275)
        lwVarPagina.Columns(8).Text = ResourcesLang(228)

        lwVarPagina.Columns(11).Text = ResourcesLang(277)

        lblHelpVarPagina.Text = ResourcesLang(927)
        rbSeriale.Text = ResourcesLang(223)
        rbRemoto.Text = ResourcesLang(1115)

        ' dgvDebugger and, further down, dgvVarFB each need at least seven columns, numbered 0 to
        ' 6.
        dgvDebugger.Columns(0).HeaderText = ResourcesLang(100)
        dgvDebugger.Columns(1).HeaderText = ResourcesLang(272)
        dgvDebugger.Columns(2).HeaderText = ResourcesLang(273)
        dgvDebugger.Columns(3).HeaderText = ResourcesLang(270)
        dgvDebugger.Columns(4).HeaderText = ResourcesLang(228)
        dgvDebugger.Columns(5).HeaderText = ResourcesLang(262)
        dgvDebugger.Columns(6).HeaderText = ResourcesLang(385)

        btnAggiungiDebug.Text = ResourcesLang(21)
        btnCancellaDebug.Text = ResourcesLang(23)
        btnExpand.Text = ResourcesLang(386)
        lblVelocitaScrittura.Text = ResourcesLang(383) & " :"
        chkScriviFileLog.Text = ResourcesLang(941)

        ' The keyboard shortcuts are literal text added to translated strings, so they stay the
        ' same in every language.
        ToolTipHelp.SetToolTip(btnAggiungiDebug, ResourcesLang(514) & " [CTRL+MAIUSC+E]")
        ToolTipHelp.SetToolTip(btnCancellaDebug, ResourcesLang(515) & " [CTRL+MAIUSC+F]")
        ToolTipHelp.SetToolTip(rbDebugON, ResourcesLang(943))
        ToolTipHelp.SetToolTip(rbDebugOFF, ResourcesLang(944))
        ToolTipHelp.SetToolTip(lblVelocitaScrittura, ResourcesLang(945))
        ' This tooltip shows the configured log file path from My.Settings rather than a
        ' translated string. It is read only when this method runs, so later changes to the
        ' setting appear only after the next refresh.
        ToolTipHelp.SetToolTip(chkScriviFileLog, My.Settings.PathFileLog)

        dgvVarFB.Columns(0).HeaderText = ResourcesLang(242)
        dgvVarFB.Columns(1).HeaderText = ResourcesLang(273)
        dgvVarFB.Columns(2).HeaderText = ResourcesLang(387)
        dgvVarFB.Columns(3).HeaderText = ResourcesLang(270)
        dgvVarFB.Columns(4).HeaderText = ResourcesLang(521)
        dgvVarFB.Columns(5).HeaderText = ResourcesLang(272)
        dgvVarFB.Columns(6).HeaderText = ResourcesLang(669)

        btnAggiungiVarFB.Text = ResourcesLang(21)
        btnCancellaVarFB.Text = ResourcesLang(23)

        ToolTipHelp.SetToolTip(btnAggiungiVarFB, ResourcesLang(514) & " [CTRL+MAIUSC+G]")
        ToolTipHelp.SetToolTip(btnCancellaVarFB, ResourcesLang(515) & " [CTRL+MAIUSC+H]")
        rbInp.Text = ResourcesLang(1098)
        rbOut.Text = ResourcesLang(1099)
        rbAll.Text = ResourcesLang(466)

        TabTrova.Text = ResourcesLang(19)
        TabSostituisci.Text = ResourcesLang(460)

        btnTrova.Text = ResourcesLang(19) & " [ALT+F5]"
        ToolTipHelp.SetToolTip(btnTrova, ResourcesLang(19) & " [ALT+F5]")
        btnPrecedente.Text = ResourcesLang(26) & " [ALT+F6]"
        ToolTipHelp.SetToolTip(btnPrecedente, ResourcesLang(26) & " [ALT+F6]")
        btnSuccessivo.Text = ResourcesLang(459) & " [ALT+F7]"
        ToolTipHelp.SetToolTip(btnSuccessivo, ResourcesLang(459) & " [ALT+F7]")
        btnSostituisci.Text = ResourcesLang(460) & " [ALT+F8]"
        ToolTipHelp.SetToolTip(btnSostituisci, ResourcesLang(460) & " [ALT+F8]")
        btnSostTutto.Text = ResourcesLang(462) & " [ALT+F9]"
        ToolTipHelp.SetToolTip(btnSostTutto, ResourcesLang(462) & " [ALT+F9]")

        lblCerca.Text = ResourcesLang(933) & " : "
        lblTrova.Text = ResourcesLang(19) & " : "
        lblSostituisci.Text = ResourcesLang(461) & " : "

        ' Resets the match total to zero whenever the language changes, so any count on display is
        ' lost.
        lblTotTrovati.Text = ResourcesLang(938) & " : 0"

        GroupBoxImpostazioniTrova.Text = ResourcesLang(167)
        chkParoleIntere.Text = ResourcesLang(463)
        chkMaiuscole.Text = ResourcesLang(464)
        chkVariabili.Text = ResourcesLang(476)

        lblHelpTrova.Text = ResourcesLang(934)
        lblHelpPrecedente.Text = ResourcesLang(935)
        lblHelpSuccessivo.Text = ResourcesLang(936)

        GroupBoxInfoTrova.Text = ResourcesLang(937)

        ' Each drawing tool radio button gets the same string as its caption, its accessible
        ' description and its tooltip.
        rbCursore.Text = ResourcesLang(114)
        rbCursore.AccessibleDescription = ResourcesLang(114)
        ToolTipHelp.SetToolTip(rbCursore, ResourcesLang(114))
        rbCancella.Text = ResourcesLang(1440)
        rbCancella.AccessibleDescription = ResourcesLang(1440)
        ToolTipHelp.SetToolTip(rbCancella, ResourcesLang(1440))
        rbTesto.Text = ResourcesLang(116)
        rbTesto.AccessibleDescription = ResourcesLang(116)
        ToolTipHelp.SetToolTip(rbTesto, ResourcesLang(116))
        rbLinea.Text = ResourcesLang(117)
        rbLinea.AccessibleDescription = ResourcesLang(117)
        ToolTipHelp.SetToolTip(rbLinea, ResourcesLang(117))
        rbCerchio.Text = ResourcesLang(118)
        rbCerchio.AccessibleDescription = ResourcesLang(118)
        ToolTipHelp.SetToolTip(rbCerchio, ResourcesLang(118))
        rbCerchioPieno.Text = ResourcesLang(122)
        rbCerchioPieno.AccessibleDescription = ResourcesLang(122)
        ToolTipHelp.SetToolTip(rbCerchioPieno, ResourcesLang(122))
        rbRettangolo.Text = ResourcesLang(119)
        rbRettangolo.AccessibleDescription = ResourcesLang(119)
        ToolTipHelp.SetToolTip(rbRettangolo, ResourcesLang(119))
        rbRettangoloPieno.Text = ResourcesLang(123)
        rbRettangoloPieno.AccessibleDescription = ResourcesLang(123)
        ToolTipHelp.SetToolTip(rbRettangoloPieno, ResourcesLang(123))
        ' For the rounded rectangle buttons, the caption uses a different entry (923 or 924) from
        ' the description and tooltip (120 or 536).
        rbRettangoloArr.Text = ResourcesLang(923)
        rbRettangoloArr.AccessibleDescription = ResourcesLang(120)
        ToolTipHelp.SetToolTip(rbRettangoloArr, ResourcesLang(120))
        rbRettangoloArrPieno.Text = ResourcesLang(924)
        rbRettangoloArrPieno.AccessibleDescription = ResourcesLang(536)
        ToolTipHelp.SetToolTip(rbRettangoloArrPieno, ResourcesLang(536))
        rbCornice.Text = ResourcesLang(121)
        rbCornice.AccessibleDescription = ResourcesLang(121)
        ToolTipHelp.SetToolTip(rbCornice, ResourcesLang(121))
        rbVariabile.Text = ResourcesLang(128)
        rbVariabile.AccessibleDescription = ResourcesLang(128)
        ToolTipHelp.SetToolTip(rbVariabile, ResourcesLang(128))
        rbImmagine.Text = ResourcesLang(129)
        rbImmagine.AccessibleDescription = ResourcesLang(129)
        ToolTipHelp.SetToolTip(rbImmagine, ResourcesLang(129))
        rbImageList.Text = ResourcesLang(626)
        rbImageList.AccessibleDescription = ResourcesLang(626)
        ToolTipHelp.SetToolTip(rbImageList, ResourcesLang(626))
        rbHIsto.Text = ResourcesLang(124)
        rbHIsto.AccessibleDescription = ResourcesLang(124)
        ToolTipHelp.SetToolTip(rbHIsto, ResourcesLang(124))
        rbVIsto.Text = ResourcesLang(125)
        rbVIsto.AccessibleDescription = ResourcesLang(125)
        ToolTipHelp.SetToolTip(rbVIsto, ResourcesLang(125))
        rbGrafico.Text = ResourcesLang(126)
        rbGrafico.AccessibleDescription = ResourcesLang(126)
        ToolTipHelp.SetToolTip(rbGrafico, ResourcesLang(126))
        rbPulsante.Text = ResourcesLang(127)
        rbPulsante.AccessibleDescription = ResourcesLang(127)
        ToolTipHelp.SetToolTip(rbPulsante, ResourcesLang(127))
        rbTachimetro.Text = ResourcesLang(130)
        rbTachimetro.AccessibleDescription = ResourcesLang(130)
        ToolTipHelp.SetToolTip(rbTachimetro, ResourcesLang(130))
        ' Slide and Menu use fixed English text and do not change with the language.
        rbSlide.Text = "Slide"
        rbSlide.AccessibleDescription = "Slide"
        ToolTipHelp.SetToolTip(rbSlide, "Slide")
        rbMenu.Text = "Menu"
        rbMenu.AccessibleDescription = "Menu"
        ToolTipHelp.SetToolTip(rbMenu, "Menu")

        rbMenuTendina.Text = ResourcesLang(1295)
        rbMenuTendina.AccessibleDescription = ResourcesLang(1295)
        ToolTipHelp.SetToolTip(rbMenuTendina, ResourcesLang(1295))

        rbQuadrante.Text = ResourcesLang(930)
        rbQuadrante.AccessibleDescription = ResourcesLang(930)
        ' The tooltip uses entry 931, while the caption and description use 930.
        ToolTipHelp.SetToolTip(rbQuadrante, ResourcesLang(931))

        gbColori.Text = ResourcesLang(597)
        ' When no terminal is selected, the three colour labels keep their previous text.
        ' Otherwise DisplayColori picks between two sets of entries, for example 898 or 899 for
        ' lblInfoColor.
        If Terminale IsNot Nothing Then
            lblInfoColor.Text = ResourcesLang(If(Terminale.DisplayColori, 898, 899))
            lblTextForeColor.Text = ResourcesLang(If(Terminale.DisplayColori, 78, 900))
            lblTextBackColor.Text = ResourcesLang(If(Terminale.DisplayColori, 542, 901))
        End If

        chkInGriglia.Text = ResourcesLang(598)
        gbFormaPulsanteTouch.Text = ResourcesLang(599)
        ' Runs the header refresh last, so one call to this method updates the whole panel,
        ' including the group heading and the search combo.
        AggiornaTestiGroupCasellaStrumenti()
    End Sub

End Class
