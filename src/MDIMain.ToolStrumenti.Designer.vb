Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        '
        'tsbIncollaPagina
        '
        Me.tsbIncollaPagina.Size = New System.Drawing.Size(23, 22)
        Me.tsbIncollaPagina.Text = "Incolla Pagina"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVai
        '
        Me.tsbVai.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbVai.Image = CType(resources.GetObject("tsbVai.Image"), System.Drawing.Image)
        Me.tsbVai.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVai.Name = "tsbVai"
        Me.tsbVai.Size = New System.Drawing.Size(23, 22)
        Me.tsbVai.Text = "Vai"
        '
        'tsbPrimo
        '
        Me.tsbPrimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrimo.Image = CType(resources.GetObject("tsbPrimo.Image"), System.Drawing.Image)
        Me.tsbPrimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrimo.Name = "tsbPrimo"
        Me.tsbPrimo.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrimo.Text = "Primo"
        '
        'tsbPrecedente
        '
        Me.tsbPrecedente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrecedente.Image = CType(resources.GetObject("tsbPrecedente.Image"), System.Drawing.Image)
        Me.tsbPrecedente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrecedente.Name = "tsbPrecedente"
        Me.tsbPrecedente.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrecedente.Text = "Precedente"
        '
        'tsbSuccessivo
        '
        Me.tsbSuccessivo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSuccessivo.Image = CType(resources.GetObject("tsbSuccessivo.Image"), System.Drawing.Image)
        Me.tsbSuccessivo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSuccessivo.Name = "tsbSuccessivo"
        Me.tsbSuccessivo.Size = New System.Drawing.Size(23, 22)
        Me.tsbSuccessivo.Text = "Successivo"
        '
        'tsbUltimo
        '
        Me.tsbUltimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUltimo.Image = CType(resources.GetObject("tsbUltimo.Image"), System.Drawing.Image)
        Me.tsbUltimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUltimo.Name = "tsbUltimo"
        Me.tsbUltimo.Size = New System.Drawing.Size(23, 22)
        Me.tsbUltimo.Text = "Ultimo"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCompila
        '
        Me.tsbCompila.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCompila.Image = CType(resources.GetObject("tsbCompila.Image"), System.Drawing.Image)
        Me.tsbCompila.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCompila.Name = "tsbCompila"
        Me.tsbCompila.Size = New System.Drawing.Size(23, 22)
        Me.tsbCompila.Text = "Compila"
        '
        'tsbCompilaInvia
        '
        Me.tsbCompilaInvia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCompilaInvia.Image = CType(resources.GetObject("tsbCompilaInvia.Image"), System.Drawing.Image)
        Me.tsbCompilaInvia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCompilaInvia.Name = "tsbCompilaInvia"
        Me.tsbCompilaInvia.Size = New System.Drawing.Size(23, 22)
        Me.tsbCompilaInvia.Text = "Compila & Invia"
        '
        'tsbInviaApplicazione
        '
        Me.tsbInviaApplicazione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInviaApplicazione.Image = CType(resources.GetObject("tsbInviaApplicazione.Image"), System.Drawing.Image)
        Me.tsbInviaApplicazione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInviaApplicazione.Name = "tsbInviaApplicazione"
        Me.tsbInviaApplicazione.Size = New System.Drawing.Size(23, 22)
        Me.tsbInviaApplicazione.Text = "Invia Applicazione"
        '
        'tsbCompilaInviaPag
        '
        Me.tsbCompilaInviaPag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCompilaInviaPag.Image = CType(resources.GetObject("tsbCompilaInviaPag.Image"), System.Drawing.Image)
        Me.tsbCompilaInviaPag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCompilaInviaPag.Name = "tsbCompilaInviaPag"
        Me.tsbCompilaInviaPag.Size = New System.Drawing.Size(23, 22)
        Me.tsbCompilaInviaPag.Text = "ToolStripButton1"
        '
        'tsbTrasmettiPagine
        '
        Me.tsbTrasmettiPagine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTrasmettiPagine.Image = CType(resources.GetObject("tsbTrasmettiPagine.Image"), System.Drawing.Image)
        Me.tsbTrasmettiPagine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTrasmettiPagine.Name = "tsbTrasmettiPagine"
        Me.tsbTrasmettiPagine.Size = New System.Drawing.Size(23, 22)
        Me.tsbTrasmettiPagine.Text = "Trasmetti Pagine"
        '
        'tsbCompilaInviaPLC
        '
        Me.tsbCompilaInviaPLC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCompilaInviaPLC.Image = CType(resources.GetObject("tsbCompilaInviaPLC.Image"), System.Drawing.Image)
        Me.tsbCompilaInviaPLC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCompilaInviaPLC.Name = "tsbCompilaInviaPLC"
        Me.tsbCompilaInviaPLC.Size = New System.Drawing.Size(23, 22)
        Me.tsbCompilaInviaPLC.Text = "ToolStripButton1"
        '
        'tsbTrasmettiPLC
        '
        Me.tsbTrasmettiPLC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTrasmettiPLC.Image = CType(resources.GetObject("tsbTrasmettiPLC.Image"), System.Drawing.Image)
        Me.tsbTrasmettiPLC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTrasmettiPLC.Name = "tsbTrasmettiPLC"
        Me.tsbTrasmettiPLC.Size = New System.Drawing.Size(23, 22)
        Me.tsbTrasmettiPLC.Text = "Trasmetti PLC"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAggiornaBoot
        '
        Me.tsbAggiornaBoot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAggiornaBoot.Image = CType(resources.GetObject("tsbAggiornaBoot.Image"), System.Drawing.Image)
        Me.tsbAggiornaBoot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiornaBoot.Name = "tsbAggiornaBoot"
        Me.tsbAggiornaBoot.Size = New System.Drawing.Size(23, 22)
        Me.tsbAggiornaBoot.Text = "Aggiorna Boot"
        '
        'tsbAggiornaSistemaOperativo
        '
        Me.tsbAggiornaSistemaOperativo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAggiornaSistemaOperativo.Image = CType(resources.GetObject("tsbAggiornaSistemaOperativo.Image"), System.Drawing.Image)
        Me.tsbAggiornaSistemaOperativo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiornaSistemaOperativo.Name = "tsbAggiornaSistemaOperativo"
        Me.tsbAggiornaSistemaOperativo.Size = New System.Drawing.Size(23, 22)
        Me.tsbAggiornaSistemaOperativo.Text = "Aggiorna Sistema Operativo"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'tslFlag
        '
        Me.tslFlag.AutoSize = False
        Me.tslFlag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslFlag.Image = CType(resources.GetObject("tslFlag.Image"), System.Drawing.Image)
        Me.tslFlag.Name = "tslFlag"
        Me.tslFlag.Size = New System.Drawing.Size(23, 22)
        Me.tslFlag.Text = "ToolStripLabel1"
        '
        'tscbLingua
        '
        Me.tscbLingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscbLingua.Name = "tscbLingua"
        Me.tscbLingua.Size = New System.Drawing.Size(120, 25)
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'tslZoom
        '
        Me.tslZoom.Image = CType(resources.GetObject("tslZoom.Image"), System.Drawing.Image)
        Me.tslZoom.Name = "tslZoom"
        Me.tslZoom.Size = New System.Drawing.Size(61, 22)
        Me.tslZoom.Text = "Zoom :"
        '
        'tsbZoomIn
        '
        Me.tsbZoomIn.AutoSize = False
        Me.tsbZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbZoomIn.Image = CType(resources.GetObject("tsbZoomIn.Image"), System.Drawing.Image)
        Me.tsbZoomIn.Name = "tsbZoomIn"
        Me.tsbZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.tsbZoomIn.Text = "Zoom IN"
        '
        'tscZoom
        '
        Me.tscZoom.AutoSize = False
        Me.tscZoom.Name = "tscZoom"
        Me.tscZoom.Size = New System.Drawing.Size(75, 23)
        '
        'tsbZoomOut
        '
        Me.tsbZoomOut.AutoSize = False
        Me.tsbZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbZoomOut.Image = CType(resources.GetObject("tsbZoomOut.Image"), System.Drawing.Image)
        Me.tsbZoomOut.Name = "tsbZoomOut"
        Me.tsbZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.tsbZoomOut.Text = "Zoom OUT"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator34.Visible = False
        '
        'tslTool
        '
        Me.tslTool.Image = CType(resources.GetObject("tslTool.Image"), System.Drawing.Image)
        Me.tslTool.Name = "tslTool"
        Me.tslTool.Size = New System.Drawing.Size(85, 22)
        Me.tslTool.Text = "Strumento :"
        Me.tslTool.Visible = False
        '
        'tssToolSelezionato
        '
        Me.tssToolSelezionato.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmToolCursore, Me.tsmToolCancella, Me.tsmToolTesto, Me.tsmToolLinea, Me.tsmToolCerchioVuoto, Me.tsmToolCerchioPieno, Me.tsmToolRettangoloVuoto, Me.tsmToolRettangoloPieno, Me.tsmToolRettangoloArrotondatoVuoto, Me.tsmToolRettangoloArrotondatoPieno, Me.tsmToolCornice, Me.tsmToolVariabile, Me.tsmToolImmagine, Me.tsmToolListaImmagini, Me.tsmToolHIstogramma, Me.tsmToolVIstogramma, Me.tsmToolGrafico, Me.tsmToolPulsanteTouch, Me.tsmToolTachimetro, Me.tsmToolSlide, Me.tsmToolMenu, Me.tsmToolQuadrante, Me.tsmToolMenuTendina})
        Me.tssToolSelezionato.Image = CType(resources.GetObject("tssToolSelezionato.Image"), System.Drawing.Image)
        Me.tssToolSelezionato.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssToolSelezionato.Name = "tssToolSelezionato"
        Me.tssToolSelezionato.Size = New System.Drawing.Size(77, 22)
        Me.tssToolSelezionato.Text = "Cursore"
        Me.tssToolSelezionato.Visible = False
        '
        'tsmToolCursore
        '
        Me.tsmToolCursore.Checked = True
        Me.tsmToolCursore.CheckOnClick = True
        Me.tsmToolCursore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmToolCursore.Image = CType(resources.GetObject("tsmToolCursore.Image"), System.Drawing.Image)
        Me.tsmToolCursore.Name = "tsmToolCursore"
        Me.tsmToolCursore.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmToolCursore.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolCursore.Tag = "0"
        Me.tsmToolCursore.Text = "Cursore"
        '
        'tsmToolCancella
        '
        Me.tsmToolCancella.CheckOnClick = True
        Me.tsmToolCancella.Image = CType(resources.GetObject("tsmToolCancella.Image"), System.Drawing.Image)
        Me.tsmToolCancella.Name = "tsmToolCancella"
        Me.tsmToolCancella.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsmToolCancella.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolCancella.Tag = "1"
        Me.tsmToolCancella.Text = "Cancella"
        '
        'tsmToolTesto
        '
        Me.tsmToolTesto.CheckOnClick = True
        Me.tsmToolTesto.Image = CType(resources.GetObject("tsmToolTesto.Image"), System.Drawing.Image)
        Me.tsmToolTesto.Name = "tsmToolTesto"
        Me.tsmToolTesto.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmToolTesto.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolTesto.Tag = "2"
        Me.tsmToolTesto.Text = "Testo"
        '
        'tsmToolLinea
        '
        Me.tsmToolLinea.CheckOnClick = True
        Me.tsmToolLinea.Image = CType(resources.GetObject("tsmToolLinea.Image"), System.Drawing.Image)
        Me.tsmToolLinea.Name = "tsmToolLinea"
        Me.tsmToolLinea.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmToolLinea.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolLinea.Tag = "3"
        Me.tsmToolLinea.Text = "Linea"
        '
        'tsmToolCerchioVuoto
        '
        Me.tsmToolCerchioVuoto.CheckOnClick = True
        Me.tsmToolCerchioVuoto.Image = CType(resources.GetObject("tsmToolCerchioVuoto.Image"), System.Drawing.Image)
        Me.tsmToolCerchioVuoto.Name = "tsmToolCerchioVuoto"
        Me.tsmToolCerchioVuoto.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.tsmToolCerchioVuoto.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolCerchioVuoto.Tag = "4"
        Me.tsmToolCerchioVuoto.Text = "Cerchio"
        '
        'tsmToolCerchioPieno
        '
        Me.tsmToolCerchioPieno.CheckOnClick = True
        Me.tsmToolCerchioPieno.Image = CType(resources.GetObject("tsmToolCerchioPieno.Image"), System.Drawing.Image)
        Me.tsmToolCerchioPieno.Name = "tsmToolCerchioPieno"
        Me.tsmToolCerchioPieno.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmToolCerchioPieno.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolCerchioPieno.Tag = "5"
        Me.tsmToolCerchioPieno.Text = "Cerchio Pieno"
        '
        'tsmToolRettangoloVuoto
        '
        Me.tsmToolRettangoloVuoto.Image = CType(resources.GetObject("tsmToolRettangoloVuoto.Image"), System.Drawing.Image)
        Me.tsmToolRettangoloVuoto.Name = "tsmToolRettangoloVuoto"
        Me.tsmToolRettangoloVuoto.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.tsmToolRettangoloVuoto.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolRettangoloVuoto.Tag = "6"
        Me.tsmToolRettangoloVuoto.Text = "Rettangolo"
        '
        'tsmToolRettangoloPieno
        '
        Me.tsmToolRettangoloPieno.Image = CType(resources.GetObject("tsmToolRettangoloPieno.Image"), System.Drawing.Image)
        Me.tsmToolRettangoloPieno.Name = "tsmToolRettangoloPieno"
        Me.tsmToolRettangoloPieno.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsmToolRettangoloPieno.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolRettangoloPieno.Tag = "7"
        Me.tsmToolRettangoloPieno.Text = "Rettangolo Pieno"
        '
        'tsmToolRettangoloArrotondatoVuoto
        '
        Me.tsmToolRettangoloArrotondatoVuoto.Image = CType(resources.GetObject("tsmToolRettangoloArrotondatoVuoto.Image"), System.Drawing.Image)
        Me.tsmToolRettangoloArrotondatoVuoto.Name = "tsmToolRettangoloArrotondatoVuoto"
        Me.tsmToolRettangoloArrotondatoVuoto.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmToolRettangoloArrotondatoVuoto.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolRettangoloArrotondatoVuoto.Tag = "8"
        Me.tsmToolRettangoloArrotondatoVuoto.Text = "Rettangolo Arrotondato"
        '
        'tsmToolRettangoloArrotondatoPieno
        '
        Me.tsmToolRettangoloArrotondatoPieno.Image = CType(resources.GetObject("tsmToolRettangoloArrotondatoPieno.Image"), System.Drawing.Image)
        Me.tsmToolRettangoloArrotondatoPieno.Name = "tsmToolRettangoloArrotondatoPieno"
        Me.tsmToolRettangoloArrotondatoPieno.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.tsmToolRettangoloArrotondatoPieno.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolRettangoloArrotondatoPieno.Tag = "9"
        Me.tsmToolRettangoloArrotondatoPieno.Text = "Rettangolo Arrotondato Pieno"
        '
        'tsmToolCornice
        '
        Me.tsmToolCornice.Image = CType(resources.GetObject("tsmToolCornice.Image"), System.Drawing.Image)
        Me.tsmToolCornice.Name = "tsmToolCornice"
        Me.tsmToolCornice.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.tsmToolCornice.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolCornice.Tag = "10"
        Me.tsmToolCornice.Text = "Cornice"
        '
        'tsmToolVariabile
        '
        Me.tsmToolVariabile.Image = CType(resources.GetObject("tsmToolVariabile.Image"), System.Drawing.Image)
        Me.tsmToolVariabile.Name = "tsmToolVariabile"
        Me.tsmToolVariabile.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmToolVariabile.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolVariabile.Tag = "11"
        Me.tsmToolVariabile.Text = "Variabile"
        '
        'tsmToolImmagine
        '
        Me.tsmToolImmagine.Image = CType(resources.GetObject("tsmToolImmagine.Image"), System.Drawing.Image)
        Me.tsmToolImmagine.Name = "tsmToolImmagine"
        Me.tsmToolImmagine.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmToolImmagine.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolImmagine.Tag = "12"
        Me.tsmToolImmagine.Text = "Immagine"
        '
        'tsmToolListaImmagini
        '
        Me.tsmToolListaImmagini.Image = CType(resources.GetObject("tsmToolListaImmagini.Image"), System.Drawing.Image)
        Me.tsmToolListaImmagini.Name = "tsmToolListaImmagini"
        Me.tsmToolListaImmagini.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmToolListaImmagini.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolListaImmagini.Tag = "13"
        Me.tsmToolListaImmagini.Text = "Lista Immagini"
        '
        'tsmToolHIstogramma
        '
        Me.tsmToolHIstogramma.Image = CType(resources.GetObject("tsmToolHIstogramma.Image"), System.Drawing.Image)
        Me.tsmToolHIstogramma.Name = "tsmToolHIstogramma"
        Me.tsmToolHIstogramma.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmToolHIstogramma.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolHIstogramma.Tag = "14"
        Me.tsmToolHIstogramma.Text = "H Istogramma"
        '
        'tsmToolVIstogramma
        '
        Me.tsmToolVIstogramma.Image = CType(resources.GetObject("tsmToolVIstogramma.Image"), System.Drawing.Image)
        Me.tsmToolVIstogramma.Name = "tsmToolVIstogramma"
        Me.tsmToolVIstogramma.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmToolVIstogramma.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolVIstogramma.Tag = "15"
        Me.tsmToolVIstogramma.Text = "V Istogramma"
        '
        'tsmToolGrafico
        '
        Me.tsmToolGrafico.Image = CType(resources.GetObject("tsmToolGrafico.Image"), System.Drawing.Image)
        Me.tsmToolGrafico.Name = "tsmToolGrafico"
        Me.tsmToolGrafico.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.tsmToolGrafico.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolGrafico.Tag = "16"
        Me.tsmToolGrafico.Text = "Grafico"
        '
        'tsmToolPulsanteTouch
        '
        Me.tsmToolPulsanteTouch.Image = CType(resources.GetObject("tsmToolPulsanteTouch.Image"), System.Drawing.Image)
        Me.tsmToolPulsanteTouch.Name = "tsmToolPulsanteTouch"
        Me.tsmToolPulsanteTouch.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.tsmToolPulsanteTouch.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolPulsanteTouch.Tag = "17"
        Me.tsmToolPulsanteTouch.Text = "Pulsante Touch"
        '
        'tsmToolTachimetro
        '
        Me.tsmToolTachimetro.Image = CType(resources.GetObject("tsmToolTachimetro.Image"), System.Drawing.Image)
        Me.tsmToolTachimetro.Name = "tsmToolTachimetro"
        Me.tsmToolTachimetro.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmToolTachimetro.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolTachimetro.Tag = "18"
        Me.tsmToolTachimetro.Text = "Tachimetro"
        '
        'tsmToolSlide
        '
        Me.tsmToolSlide.Image = CType(resources.GetObject("tsmToolSlide.Image"), System.Drawing.Image)
        Me.tsmToolSlide.Name = "tsmToolSlide"
        Me.tsmToolSlide.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmToolSlide.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolSlide.Tag = "19"
        Me.tsmToolSlide.Text = "Slide"
        '
        'tsmToolMenu
        '
        Me.tsmToolMenu.Image = CType(resources.GetObject("tsmToolMenu.Image"), System.Drawing.Image)
        Me.tsmToolMenu.Name = "tsmToolMenu"
        Me.tsmToolMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.tsmToolMenu.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolMenu.Tag = "20"
        Me.tsmToolMenu.Text = "Menu"
        '
        'tsmToolQuadrante
        '
        Me.tsmToolQuadrante.Image = CType(resources.GetObject("tsmToolQuadrante.Image"), System.Drawing.Image)
        Me.tsmToolQuadrante.Name = "tsmToolQuadrante"
        Me.tsmToolQuadrante.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.tsmToolQuadrante.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolQuadrante.Tag = "21"
        Me.tsmToolQuadrante.Text = "Quadrante Tachimetro"
        '
        'tsmToolMenuTendina
        '
        Me.tsmToolMenuTendina.Image = CType(resources.GetObject("tsmToolMenuTendina.Image"), System.Drawing.Image)
        Me.tsmToolMenuTendina.Name = "tsmToolMenuTendina"
        Me.tsmToolMenuTendina.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.tsmToolMenuTendina.Size = New System.Drawing.Size(271, 22)
        Me.tsmToolMenuTendina.Tag = "22"
        Me.tsmToolMenuTendina.Text = "Menu a Tendina"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator35.Visible = False
        '
        'tslLadder
        '
        Me.tslLadder.Image = CType(resources.GetObject("tslLadder.Image"), System.Drawing.Image)
        Me.tslLadder.Name = "tslLadder"
        Me.tslLadder.Size = New System.Drawing.Size(65, 22)
        Me.tslLadder.Text = "Ladder :"
        Me.tslLadder.Visible = False
        '
        'tssToolLadder
        '
        Me.tssToolLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmToolNone, Me.tsmToolContattoAperto, Me.tsmToolContattoNegato, Me.tsmToolUscita, Me.tsmToolUscitaNegata, Me.tsmToolBarraH, Me.tsmToolFunzione, Me.tsmToolTimer, Me.tsmToolContatore, Me.tsmToolBarraV, Me.tsmToolNegato, Me.tsmToolElimina, Me.tsmToolSub, Me.tsmToolFunctionBlock})
        Me.tssToolLadder.Image = CType(resources.GetObject("tssToolLadder.Image"), System.Drawing.Image)
        Me.tssToolLadder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssToolLadder.Name = "tssToolLadder"
        Me.tssToolLadder.Size = New System.Drawing.Size(80, 22)
        Me.tssToolLadder.Text = "Cursore"
        Me.tssToolLadder.Visible = False
        '
        'tsmToolNone
        '
        Me.tsmToolNone.Image = CType(resources.GetObject("tsmToolNone.Image"), System.Drawing.Image)
        Me.tsmToolNone.Name = "tsmToolNone"
        Me.tsmToolNone.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolNone.Tag = "0"
        Me.tsmToolNone.Text = "Cursore"
        '
        'tsmToolContattoAperto
        '
        Me.tsmToolContattoAperto.Image = CType(resources.GetObject("tsmToolContattoAperto.Image"), System.Drawing.Image)
        Me.tsmToolContattoAperto.Name = "tsmToolContattoAperto"
        Me.tsmToolContattoAperto.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolContattoAperto.Tag = "1"
        Me.tsmToolContattoAperto.Text = "Contatto Aperto"
        '
        'tsmToolContattoNegato
        '
        Me.tsmToolContattoNegato.Image = CType(resources.GetObject("tsmToolContattoNegato.Image"), System.Drawing.Image)
        Me.tsmToolContattoNegato.Name = "tsmToolContattoNegato"
        Me.tsmToolContattoNegato.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolContattoNegato.Tag = "2"
        Me.tsmToolContattoNegato.Text = "Contatto Negato"
        '
        'tsmToolUscita
        '
        Me.tsmToolUscita.Image = CType(resources.GetObject("tsmToolUscita.Image"), System.Drawing.Image)
        Me.tsmToolUscita.Name = "tsmToolUscita"
        Me.tsmToolUscita.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolUscita.Tag = "3"
        Me.tsmToolUscita.Text = "Uscita"
        '
        'tsmToolUscitaNegata
        '
        Me.tsmToolUscitaNegata.Image = CType(resources.GetObject("tsmToolUscitaNegata.Image"), System.Drawing.Image)
        Me.tsmToolUscitaNegata.Name = "tsmToolUscitaNegata"
        Me.tsmToolUscitaNegata.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolUscitaNegata.Tag = "4"
        Me.tsmToolUscitaNegata.Text = "Uscita Negata"
        '
        'tsmToolBarraH
        '
        Me.tsmToolBarraH.Image = CType(resources.GetObject("tsmToolBarraH.Image"), System.Drawing.Image)
        Me.tsmToolBarraH.Name = "tsmToolBarraH"
        Me.tsmToolBarraH.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolBarraH.Tag = "5"
        Me.tsmToolBarraH.Text = "Barra H"
        '
        'tsmToolFunzione
        '
        Me.tsmToolFunzione.Image = CType(resources.GetObject("tsmToolFunzione.Image"), System.Drawing.Image)
        Me.tsmToolFunzione.Name = "tsmToolFunzione"
        Me.tsmToolFunzione.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolFunzione.Tag = "6"
        Me.tsmToolFunzione.Text = "Funzione"
        '
        'tsmToolTimer
        '
        Me.tsmToolTimer.Image = CType(resources.GetObject("tsmToolTimer.Image"), System.Drawing.Image)
        Me.tsmToolTimer.Name = "tsmToolTimer"
        Me.tsmToolTimer.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolTimer.Tag = "7"
        Me.tsmToolTimer.Text = "Timer"
        '
        'tsmToolContatore
        '
        Me.tsmToolContatore.Image = CType(resources.GetObject("tsmToolContatore.Image"), System.Drawing.Image)
        Me.tsmToolContatore.Name = "tsmToolContatore"
        Me.tsmToolContatore.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolContatore.Tag = "8"
        Me.tsmToolContatore.Text = "Contatore"
        '
        'tsmToolBarraV
        '
        Me.tsmToolBarraV.Image = CType(resources.GetObject("tsmToolBarraV.Image"), System.Drawing.Image)
        Me.tsmToolBarraV.Name = "tsmToolBarraV"
        Me.tsmToolBarraV.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolBarraV.Tag = "9"
        Me.tsmToolBarraV.Text = "Barra V"
        '
        'tsmToolNegato
        '
        Me.tsmToolNegato.Image = CType(resources.GetObject("tsmToolNegato.Image"), System.Drawing.Image)
        Me.tsmToolNegato.Name = "tsmToolNegato"
        Me.tsmToolNegato.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolNegato.Tag = "10"
        Me.tsmToolNegato.Text = "Negato"
        '
        'tsmToolElimina
        '
        Me.tsmToolElimina.Image = CType(resources.GetObject("tsmToolElimina.Image"), System.Drawing.Image)
        Me.tsmToolElimina.Name = "tsmToolElimina"
        Me.tsmToolElimina.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolElimina.Tag = "11"
        Me.tsmToolElimina.Text = "Elimina"
        '
        'tsmToolSub
        '
        Me.tsmToolSub.Image = CType(resources.GetObject("tsmToolSub.Image"), System.Drawing.Image)
        Me.tsmToolSub.Name = "tsmToolSub"
        Me.tsmToolSub.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolSub.Tag = "12"
        Me.tsmToolSub.Text = "SBR ... ENDSBR"
        '
        'tsmToolFunctionBlock
        '
        Me.tsmToolFunctionBlock.Image = CType(resources.GetObject("tsmToolFunctionBlock.Image"), System.Drawing.Image)
        Me.tsmToolFunctionBlock.Name = "tsmToolFunctionBlock"
        Me.tsmToolFunctionBlock.Size = New System.Drawing.Size(163, 22)
        Me.tsmToolFunctionBlock.Tag = "13"
        Me.tsmToolFunctionBlock.Text = "Function Block"
        '
        'ImgCarCirillico
        '
        Me.ImgCarCirillico.ImageStream = CType(resources.GetObject("ImgCarCirillico.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCarCirillico.TransparentColor = System.Drawing.Color.White
        Me.ImgCarCirillico.Images.SetKeyName(0, "0.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(1, "1.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(2, "2.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(3, "3.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(4, "4.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(5, "5.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(6, "6.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(7, "7.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(8, "129.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(9, "132.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(10, "134.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(11, "142.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(12, "143.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(13, "145.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(14, "146.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(15, "147.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(16, "153.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(17, "158.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(18, "159.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(19, "160.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(20, "161.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(21, "162.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(22, "163.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(23, "164.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(24, "165.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(25, "166.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(26, "167.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(27, "168.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(28, "169.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(29, "170.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(30, "171.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(31, "172.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(32, "173.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(33, "174.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(34, "175.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(35, "176.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(36, "177.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(37, "178.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(38, "179.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(39, "180.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(40, "181.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(41, "182.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(42, "183.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(43, "184.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(44, "185.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(45, "186.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(46, "187.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(47, "188.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(48, "189.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(49, "190.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(50, "191.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(51, "192.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(52, "193.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(53, "194.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(54, "195.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(55, "196.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(56, "197.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(57, "198.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(58, "199.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(59, "200.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(60, "201.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(61, "202.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(62, "203.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(63, "204.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(64, "205.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(65, "206.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(66, "207.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(67, "208.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(68, "209.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(69, "210.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(70, "211.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(71, "212.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(72, "213.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(73, "214.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(74, "215.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(75, "216.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(76, "217.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(77, "218.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(78, "219.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(79, "220.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(80, "221.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(81, "222.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(82, "223.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(83, "224.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(84, "225.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(85, "226.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(86, "227.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(87, "228.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(88, "229.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(89, "230.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(90, "231.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(91, "232.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(92, "233.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(93, "234.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(94, "235.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(95, "236.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(96, "237.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(97, "238.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(98, "239.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(99, "240.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(100, "241.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(101, "242.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(102, "243.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(103, "244.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(104, "245.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(105, "246.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(106, "247.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(107, "248.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(108, "249.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(109, "250.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(110, "251.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(111, "252.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(112, "253.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(113, "254.bmp")
        Me.ImgCarCirillico.Images.SetKeyName(114, "255.bmp")
        '
        'ImgCarStandard
        '
        Me.ImgCarStandard.ImageStream = CType(resources.GetObject("ImgCarStandard.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCarStandard.TransparentColor = System.Drawing.Color.White
        Me.ImgCarStandard.Images.SetKeyName(0, "0.bmp")
        Me.ImgCarStandard.Images.SetKeyName(1, "1.bmp")
        Me.ImgCarStandard.Images.SetKeyName(2, "2.bmp")
        Me.ImgCarStandard.Images.SetKeyName(3, "3.bmp")
        Me.ImgCarStandard.Images.SetKeyName(4, "4.bmp")
        Me.ImgCarStandard.Images.SetKeyName(5, "5.bmp")
        Me.ImgCarStandard.Images.SetKeyName(6, "6.bmp")
        Me.ImgCarStandard.Images.SetKeyName(7, "7.bmp")
        Me.ImgCarStandard.Images.SetKeyName(8, "129.bmp")
        Me.ImgCarStandard.Images.SetKeyName(9, "132.bmp")
        Me.ImgCarStandard.Images.SetKeyName(10, "134.bmp")
        Me.ImgCarStandard.Images.SetKeyName(11, "142.bmp")
        Me.ImgCarStandard.Images.SetKeyName(12, "143.bmp")
        Me.ImgCarStandard.Images.SetKeyName(13, "145.bmp")
        Me.ImgCarStandard.Images.SetKeyName(14, "146.bmp")
        Me.ImgCarStandard.Images.SetKeyName(15, "147.bmp")
        Me.ImgCarStandard.Images.SetKeyName(16, "153.bmp")
        Me.ImgCarStandard.Images.SetKeyName(17, "158.bmp")
        Me.ImgCarStandard.Images.SetKeyName(18, "159.bmp")
        Me.ImgCarStandard.Images.SetKeyName(19, "160.bmp")
        Me.ImgCarStandard.Images.SetKeyName(20, "161.bmp")
        Me.ImgCarStandard.Images.SetKeyName(21, "162.bmp")
        Me.ImgCarStandard.Images.SetKeyName(22, "163.bmp")
        Me.ImgCarStandard.Images.SetKeyName(23, "164.bmp")
        Me.ImgCarStandard.Images.SetKeyName(24, "165.bmp")
        Me.ImgCarStandard.Images.SetKeyName(25, "166.bmp")
        Me.ImgCarStandard.Images.SetKeyName(26, "167.bmp")
        Me.ImgCarStandard.Images.SetKeyName(27, "168.bmp")
        Me.ImgCarStandard.Images.SetKeyName(28, "169.bmp")
        Me.ImgCarStandard.Images.SetKeyName(29, "170.bmp")
        Me.ImgCarStandard.Images.SetKeyName(30, "171.bmp")
        Me.ImgCarStandard.Images.SetKeyName(31, "172.bmp")
        Me.ImgCarStandard.Images.SetKeyName(32, "173.bmp")
        Me.ImgCarStandard.Images.SetKeyName(33, "174.bmp")
        Me.ImgCarStandard.Images.SetKeyName(34, "175.bmp")
        Me.ImgCarStandard.Images.SetKeyName(35, "176.bmp")
        Me.ImgCarStandard.Images.SetKeyName(36, "177.bmp")
        Me.ImgCarStandard.Images.SetKeyName(37, "178.bmp")
        Me.ImgCarStandard.Images.SetKeyName(38, "179.bmp")
        Me.ImgCarStandard.Images.SetKeyName(39, "180.bmp")
        Me.ImgCarStandard.Images.SetKeyName(40, "181.bmp")
        Me.ImgCarStandard.Images.SetKeyName(41, "182.bmp")
        Me.ImgCarStandard.Images.SetKeyName(42, "183.bmp")
        Me.ImgCarStandard.Images.SetKeyName(43, "184.bmp")
        Me.ImgCarStandard.Images.SetKeyName(44, "185.bmp")
        Me.ImgCarStandard.Images.SetKeyName(45, "186.bmp")
        Me.ImgCarStandard.Images.SetKeyName(46, "187.bmp")
        Me.ImgCarStandard.Images.SetKeyName(47, "188.bmp")
        Me.ImgCarStandard.Images.SetKeyName(48, "189.bmp")
        Me.ImgCarStandard.Images.SetKeyName(49, "190.bmp")
        Me.ImgCarStandard.Images.SetKeyName(50, "191.bmp")
        Me.ImgCarStandard.Images.SetKeyName(51, "192.bmp")
        Me.ImgCarStandard.Images.SetKeyName(52, "193.bmp")
        Me.ImgCarStandard.Images.SetKeyName(53, "194.bmp")
        Me.ImgCarStandard.Images.SetKeyName(54, "195.bmp")
        Me.ImgCarStandard.Images.SetKeyName(55, "196.bmp")
        Me.ImgCarStandard.Images.SetKeyName(56, "197.bmp")
        Me.ImgCarStandard.Images.SetKeyName(57, "198.bmp")
        Me.ImgCarStandard.Images.SetKeyName(58, "199.bmp")
        Me.ImgCarStandard.Images.SetKeyName(59, "200.bmp")
        Me.ImgCarStandard.Images.SetKeyName(60, "201.bmp")
        Me.ImgCarStandard.Images.SetKeyName(61, "202.bmp")
        Me.ImgCarStandard.Images.SetKeyName(62, "203.bmp")
        Me.ImgCarStandard.Images.SetKeyName(63, "204.bmp")
        Me.ImgCarStandard.Images.SetKeyName(64, "205.bmp")
        Me.ImgCarStandard.Images.SetKeyName(65, "206.bmp")
        Me.ImgCarStandard.Images.SetKeyName(66, "207.bmp")
        Me.ImgCarStandard.Images.SetKeyName(67, "208.bmp")
        Me.ImgCarStandard.Images.SetKeyName(68, "209.bmp")
        Me.ImgCarStandard.Images.SetKeyName(69, "210.bmp")
        Me.ImgCarStandard.Images.SetKeyName(70, "211.bmp")
        Me.ImgCarStandard.Images.SetKeyName(71, "212.bmp")
        Me.ImgCarStandard.Images.SetKeyName(72, "213.bmp")
        Me.ImgCarStandard.Images.SetKeyName(73, "214.bmp")
        Me.ImgCarStandard.Images.SetKeyName(74, "215.bmp")
        Me.ImgCarStandard.Images.SetKeyName(75, "216.bmp")
        Me.ImgCarStandard.Images.SetKeyName(76, "217.bmp")
        Me.ImgCarStandard.Images.SetKeyName(77, "218.bmp")
        Me.ImgCarStandard.Images.SetKeyName(78, "219.bmp")
        Me.ImgCarStandard.Images.SetKeyName(79, "220.bmp")
        Me.ImgCarStandard.Images.SetKeyName(80, "221.bmp")
        Me.ImgCarStandard.Images.SetKeyName(81, "222.bmp")
        Me.ImgCarStandard.Images.SetKeyName(82, "223.bmp")
        Me.ImgCarStandard.Images.SetKeyName(83, "224.bmp")
        Me.ImgCarStandard.Images.SetKeyName(84, "225.bmp")
        Me.ImgCarStandard.Images.SetKeyName(85, "226.bmp")
        Me.ImgCarStandard.Images.SetKeyName(86, "227.bmp")
        Me.ImgCarStandard.Images.SetKeyName(87, "228.bmp")
        Me.ImgCarStandard.Images.SetKeyName(88, "229.bmp")
        Me.ImgCarStandard.Images.SetKeyName(89, "230.bmp")
        Me.ImgCarStandard.Images.SetKeyName(90, "231.bmp")
        Me.ImgCarStandard.Images.SetKeyName(91, "232.bmp")
        Me.ImgCarStandard.Images.SetKeyName(92, "233.bmp")
        Me.ImgCarStandard.Images.SetKeyName(93, "234.bmp")
        Me.ImgCarStandard.Images.SetKeyName(94, "235.bmp")
        Me.ImgCarStandard.Images.SetKeyName(95, "236.bmp")
        Me.ImgCarStandard.Images.SetKeyName(96, "237.bmp")
        Me.ImgCarStandard.Images.SetKeyName(97, "238.bmp")
        Me.ImgCarStandard.Images.SetKeyName(98, "239.bmp")
        Me.ImgCarStandard.Images.SetKeyName(99, "240.bmp")
        Me.ImgCarStandard.Images.SetKeyName(100, "241.bmp")
        Me.ImgCarStandard.Images.SetKeyName(101, "242.bmp")
        Me.ImgCarStandard.Images.SetKeyName(102, "243.bmp")
        Me.ImgCarStandard.Images.SetKeyName(103, "244.bmp")
        Me.ImgCarStandard.Images.SetKeyName(104, "245.bmp")
        Me.ImgCarStandard.Images.SetKeyName(105, "246.bmp")
        Me.ImgCarStandard.Images.SetKeyName(106, "247.bmp")
        Me.ImgCarStandard.Images.SetKeyName(107, "248.bmp")
        Me.ImgCarStandard.Images.SetKeyName(108, "249.bmp")
        Me.ImgCarStandard.Images.SetKeyName(109, "250.bmp")
        Me.ImgCarStandard.Images.SetKeyName(110, "251.bmp")
        Me.ImgCarStandard.Images.SetKeyName(111, "252.bmp")
        Me.ImgCarStandard.Images.SetKeyName(112, "253.bmp")
        Me.ImgCarStandard.Images.SetKeyName(113, "254.bmp")
        Me.ImgCarStandard.Images.SetKeyName(114, "255.bmp")
        '
        'ImageListBandiere
        '
        Me.ImageListBandiere.ImageStream = CType(resources.GetObject("ImageListBandiere.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListBandiere.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListBandiere.Images.SetKeyName(0, "Italia-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(1, "France-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(2, "UK-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(3, "Deutschland-Germany-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(4, "Espanya-Spain-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(5, "Polska-Poland-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(6, "Rossiya-Russia-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(7, "Danmark-Denmark-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(8, "Swedenflag-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(9, "Nederlands-Netherlands-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(10, "Argentina-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(11, "Brasil-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(12, "USA-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(13, "Canada-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(14, "Turkey-Flag-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(15, "Nihon-Japan-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(16, "Norge-Norway-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(17, "Zhongguo-China-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(18, "MultiLan.png")
        Me.ImageListBandiere.Images.SetKeyName(19, "Bulgaria-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(20, "Czech-Republic-flat-icon.png")
        Me.ImageListBandiere.Images.SetKeyName(21, "Portugal-Flag-icon.png")
        '
        'TimerAutoSave
        '
        Me.TimerAutoSave.Interval = 1000
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        '
        'CheckSetKey
        '
        Me.CheckSetKey.CheckButtons.Add(Me.rbRecta)
        Me.CheckSetKey.CheckButtons.Add(Me.rbRoundKey)
        Me.CheckSetKey.CheckButtons.Add(Me.rbRoundRecta)
        Me.CheckSetKey.CheckButtons.Add(Me.rbWinkey)
        Me.CheckSetKey.CheckedButton = Me.rbWinkey
        '
        'TimerDebug
        '
        Me.TimerDebug.Interval = 1
        '
        'TimerLampeggio
        '
        Me.TimerLampeggio.Enabled = True
        Me.TimerLampeggio.Interval = 500
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel10.Text = "|"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(185, 17)
        Me.ToolStripStatusLabel11.Text = "Elaborazione Immagine in corso..."
        Me.ToolStripStatusLabel11.Visible = False
        '
        'CheckSetDisplay
        '
        Me.CheckSetDisplay.CheckButtons.Add(Me.CheckButtonVar)
        Me.CheckSetDisplay.CheckButtons.Add(Me.CheckButtonMacro)
        Me.CheckSetDisplay.CheckButtons.Add(Me.CheckButtonLink)
        Me.CheckSetDisplay.CheckButtons.Add(Me.CheckButtonPLC)
        Me.CheckSetDisplay.CheckedButton = Me.CheckButtonVar
        '
        'ContextMenuGraph
        '
        Me.ContextMenuGraph.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.kryptonContextMenuItems6, Me.KryptonContextMenuItems2, Me.KryptonContextMenuItems4, Me.KryptonContextMenuSeparator1, Me.KryptonContextMenuItems11, Me.KryptonContextMenuSeparator2, Me.KryptonContextMenuItems5})
        '
        'kryptonContextMenuItems6
        '
        Me.kryptonContextMenuItems6.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiTaglia})
        '
        'cmiTaglia
        '
        Me.cmiTaglia.Image = CType(resources.GetObject("cmiTaglia.Image"), System.Drawing.Image)
        Me.cmiTaglia.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.cmiTaglia.Text = "Taglia"
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiCopia})
        '
        'cmiCopia
        '
        Me.cmiCopia.Image = CType(resources.GetObject("cmiCopia.Image"), System.Drawing.Image)
        Me.cmiCopia.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cmiCopia.Text = "Copia"
        '
        'KryptonContextMenuItems4
        '
        Me.KryptonContextMenuItems4.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiIncolla})
        '
        'cmiIncolla
        '
        Me.cmiIncolla.Image = CType(resources.GetObject("cmiIncolla.Image"), System.Drawing.Image)
        Me.cmiIncolla.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.cmiIncolla.Text = "Incolla"
        '
        'KryptonContextMenuItems11
        '
        Me.KryptonContextMenuItems11.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiImpostazioniVariabile})
        '
        'cmiImpostazioniVariabile
        '
        Me.cmiImpostazioniVariabile.Image = CType(resources.GetObject("cmiImpostazioniVariabile.Image"), System.Drawing.Image)
        Me.cmiImpostazioniVariabile.Text = "Impostazioni Variabile"
        '
        'KryptonContextMenuItems5
        '
        Me.KryptonContextMenuItems5.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiElimina})
        '
        'cmiElimina
        '
        Me.cmiElimina.Image = CType(resources.GetObject("cmiElimina.Image"), System.Drawing.Image)
        Me.cmiElimina.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.cmiElimina.Text = "Elimina"
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Menu Item"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = "Menu Item"
        '
        'KryptonContextMenuItems10
        '
        Me.KryptonContextMenuItems10.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem6})
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.Text = "Menu Item"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Image = CType(resources.GetObject("ToolStripStatusLabel1.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(125, 17)
        Me.ToolStripStatusLabel1.Text = "Lingua PC : Italiano"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Image = CType(resources.GetObject("ToolStripStatusLabel3.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(153, 17)
        Me.ToolStripStatusLabel3.Text = "COM 1 : 19200 - N - 8 - 1"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Image = CType(resources.GetObject("ToolStripStatusLabel5.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel5.Text = "Tastiera : Standard"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Image = CType(resources.GetObject("ToolStripStatusLabel7.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(96, 17)
        Me.ToolStripStatusLabel7.Text = "Icone : Grandi"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Image = CType(resources.GetObject("ToolStripStatusLabel9.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(170, 17)
        Me.ToolStripStatusLabel9.Text = "Tema del Programma : Blue"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon.BalloonTipTitle = "LogicPaint"
        Me.NotifyIcon.Text = "LogicPaint"
        Me.NotifyIcon.Visible = True
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "Menu Item"
        '
        'MDIMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 737)
        Me.Controls.Add(Me.MainToolStripContainer)
        Me.Controls.Add(Me.MenuStripMain)
        Me.Controls.Add(Me.StatusStripMain)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "MDIMain"

    End Sub

End Class
