' Rebuilds the localized captions and tooltips of the transmission menu items and toolbar buttons
' on MDIMain from ResourcesLang texts, adding a bracketed suffix chosen by My.Settings.SerRem to
' every sending command, so it needs calling again after the language or that setting changes.
Partial Module Funzioni_Programma


    'aggiorna menù trasmissioni
    'e toolbar trasmissioni
    Public Sub AggiornaLinguaTrasmissioni()

      ' The suffix uses text 223 when SerRem is False and text 1115 when True, giving " [text]".
      With MDIMain
        'imposta apicale di rimozione della connessione
        Dim suff As String = " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]"

        'menù
        .tsmCompila.Text = "&" & ResourcesLang(39)
        ' The leading "&" makes the first letter the menu access key.
        .tsmCompilaInviaApp.Text = "&" & ResourcesLang(40) & suff
        .tsmInviaApplicazione.Text = "&" & ResourcesLang(41) & suff
        .tsmCompilaInviaPag.Text = "&" & ResourcesLang(39) & " + " & ResourcesLang(42) & suff
        .tsmTrasmettiPagine.Text = "&" & ResourcesLang(42) & suff
        .tsmCompilaInviaPLC.Text = "&" & ResourcesLang(39) & " + " & ResourcesLang(43) & suff
        .tsmTrasmettiPLC.Text = "&" & ResourcesLang(43) & suff

        'toolbar
        .tsbCompila.ToolTipText = ResourcesLang(39)
        .tsbCompilaInvia.ToolTipText = ResourcesLang(40) & suff
        .tsbInviaApplicazione.ToolTipText = ResourcesLang(41) & suff
        ' These two toolbar buttons get Text rather than ToolTipText, unlike their neighbours.
        .tsbCompilaInviaPag.Text = ResourcesLang(39) & " + " & ResourcesLang(42) & suff
        .tsbTrasmettiPagine.ToolTipText = ResourcesLang(42) & suff
        .tsbCompilaInviaPLC.Text = ResourcesLang(39) & " + " & ResourcesLang(43) & suff
        .tsbTrasmettiPLC.ToolTipText = ResourcesLang(43) & suff
        .tsbSetDefault.ToolTipText = ResourcesLang(1126) & suff
        .tsmSetDefault.Text = "&" & ResourcesLang(1126) & suff
        .tsmTxPagineHTML.Text = "&" & ResourcesLang(1207) & suff

        'applicazione e pagine
        .tsmTxAppliPagHTML.Text = "&" & ResourcesLang(1453) & suff
      End With


    End Sub

End Module
