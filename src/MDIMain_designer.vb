Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.rbRettangoloArrPieno.Images.CheckedTracking = CType(resources.GetObject("rbRettangoloArrPieno.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRettangoloArrPieno.Images.UncheckedNormal = CType(resources.GetObject("rbRettangoloArrPieno.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRettangoloArrPieno.Images.UncheckedPressed = CType(resources.GetObject("rbRettangoloArrPieno.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRettangoloArrPieno.Images.UncheckedTracking = CType(resources.GetObject("rbRettangoloArrPieno.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRettangoloArrPieno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbRettangoloArrPieno.Location = New System.Drawing.Point(304, 119)
        Me.rbRettangoloArrPieno.Name = "rbRettangoloArrPieno"
        Me.rbRettangoloArrPieno.Size = New System.Drawing.Size(160, 29)
        Me.rbRettangoloArrPieno.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbRettangoloArrPieno.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRettangoloArrPieno.TabIndex = 9
        Me.rbRettangoloArrPieno.Tag = "9"
        Me.rbRettangoloArrPieno.Values.Image = CType(resources.GetObject("rbRettangoloArrPieno.Values.Image"), System.Drawing.Image)
        Me.rbRettangoloArrPieno.Values.Text = "Rett.Arr.Pieno"
        '
        'rbSlide
        '
        Me.rbSlide.AutoSize = False
        Me.rbSlide.Images.CheckedNormal = CType(resources.GetObject("rbSlide.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbSlide.Images.CheckedPressed = CType(resources.GetObject("rbSlide.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbSlide.Images.CheckedTracking = CType(resources.GetObject("rbSlide.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbSlide.Images.UncheckedNormal = CType(resources.GetObject("rbSlide.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbSlide.Images.UncheckedPressed = CType(resources.GetObject("rbSlide.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbSlide.Images.UncheckedTracking = CType(resources.GetObject("rbSlide.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbSlide.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbSlide.Location = New System.Drawing.Point(844, 3)
        Me.rbSlide.Name = "rbSlide"
        Me.rbSlide.Size = New System.Drawing.Size(94, 29)
        Me.rbSlide.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbSlide.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbSlide.TabIndex = 21
        Me.rbSlide.Tag = "19"
        Me.rbSlide.Values.Image = CType(resources.GetObject("rbSlide.Values.Image"), System.Drawing.Image)
        Me.rbSlide.Values.Text = "Slide"
        '
        'rbCornice
        '
        Me.rbCornice.AutoSize = False
        Me.rbCornice.Images.CheckedNormal = CType(resources.GetObject("rbCornice.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCornice.Images.CheckedPressed = CType(resources.GetObject("rbCornice.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCornice.Images.CheckedTracking = CType(resources.GetObject("rbCornice.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCornice.Images.UncheckedNormal = CType(resources.GetObject("rbCornice.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCornice.Images.UncheckedPressed = CType(resources.GetObject("rbCornice.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCornice.Images.UncheckedTracking = CType(resources.GetObject("rbCornice.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCornice.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbCornice.Location = New System.Drawing.Point(464, 3)
        Me.rbCornice.Name = "rbCornice"
        Me.rbCornice.Size = New System.Drawing.Size(143, 29)
        Me.rbCornice.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCornice.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCornice.TabIndex = SMALL_DISTANCE
        Me.rbCornice.Tag = "10"
        Me.rbCornice.Values.Image = CType(resources.GetObject("rbCornice.Values.Image"), System.Drawing.Image)
        Me.rbCornice.Values.Text = "Cornice"
        '
        'rbTachimetro
        '
        Me.rbTachimetro.AutoSize = False
        Me.rbTachimetro.Images.CheckedNormal = CType(resources.GetObject("rbTachimetro.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbTachimetro.Images.CheckedPressed = CType(resources.GetObject("rbTachimetro.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbTachimetro.Images.CheckedTracking = CType(resources.GetObject("rbTachimetro.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbTachimetro.Images.UncheckedNormal = CType(resources.GetObject("rbTachimetro.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbTachimetro.Images.UncheckedPressed = CType(resources.GetObject("rbTachimetro.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbTachimetro.Images.UncheckedTracking = CType(resources.GetObject("rbTachimetro.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbTachimetro.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbTachimetro.Location = New System.Drawing.Point(607, 61)
        Me.rbTachimetro.Name = "rbTachimetro"
        Me.rbTachimetro.Size = New System.Drawing.Size(143, 29)
        Me.rbTachimetro.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbTachimetro.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbTachimetro.TabIndex = ALTEZZA_BAR
        Me.rbTachimetro.Tag = "18"
        Me.rbTachimetro.Values.Image = CType(resources.GetObject("rbTachimetro.Values.Image"), System.Drawing.Image)
        Me.rbTachimetro.Values.Text = "Tachimetro"
        '
        'rbVariabile
        '
        Me.rbVariabile.AutoSize = False
        Me.rbVariabile.Images.CheckedNormal = CType(resources.GetObject("rbVariabile.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbVariabile.Images.CheckedPressed = CType(resources.GetObject("rbVariabile.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbVariabile.Images.CheckedTracking = CType(resources.GetObject("rbVariabile.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbVariabile.Images.UncheckedNormal = CType(resources.GetObject("rbVariabile.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbVariabile.Images.UncheckedPressed = CType(resources.GetObject("rbVariabile.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbVariabile.Images.UncheckedTracking = CType(resources.GetObject("rbVariabile.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbVariabile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbVariabile.Location = New System.Drawing.Point(464, 32)
        Me.rbVariabile.Name = "rbVariabile"
        Me.rbVariabile.Size = New System.Drawing.Size(143, 29)
        Me.rbVariabile.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbVariabile.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbVariabile.TabIndex = 11
        Me.rbVariabile.Tag = "11"
        Me.rbVariabile.Values.Image = CType(resources.GetObject("rbVariabile.Values.Image"), System.Drawing.Image)
        Me.rbVariabile.Values.Text = "Variabile"
        '
        'rbGrafico
        '
        Me.rbGrafico.AutoSize = False
        Me.rbGrafico.Images.CheckedNormal = CType(resources.GetObject("rbGrafico.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbGrafico.Images.CheckedPressed = CType(resources.GetObject("rbGrafico.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbGrafico.Images.CheckedTracking = CType(resources.GetObject("rbGrafico.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbGrafico.Images.UncheckedNormal = CType(resources.GetObject("rbGrafico.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbGrafico.Images.UncheckedPressed = CType(resources.GetObject("rbGrafico.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbGrafico.Images.UncheckedTracking = CType(resources.GetObject("rbGrafico.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbGrafico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbGrafico.Location = New System.Drawing.Point(464, 119)
        Me.rbGrafico.Name = "rbGrafico"
        Me.rbGrafico.Size = New System.Drawing.Size(143, 29)
        Me.rbGrafico.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbGrafico.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbGrafico.TabIndex = 12
        Me.rbGrafico.Tag = "16"
        Me.rbGrafico.Values.Image = CType(resources.GetObject("rbGrafico.Values.Image"), System.Drawing.Image)
        Me.rbGrafico.Values.Text = "Grafico"
        '
        'rbImmagine
        '
        Me.rbImmagine.AutoSize = False
        Me.rbImmagine.Images.CheckedNormal = CType(resources.GetObject("rbImmagine.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbImmagine.Images.CheckedPressed = CType(resources.GetObject("rbImmagine.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbImmagine.Images.CheckedTracking = CType(resources.GetObject("rbImmagine.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbImmagine.Images.UncheckedNormal = CType(resources.GetObject("rbImmagine.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbImmagine.Images.UncheckedPressed = CType(resources.GetObject("rbImmagine.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbImmagine.Images.UncheckedTracking = CType(resources.GetObject("rbImmagine.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbImmagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbImmagine.Location = New System.Drawing.Point(464, 61)
        Me.rbImmagine.Name = "rbImmagine"
        Me.rbImmagine.Size = New System.Drawing.Size(143, 29)
        Me.rbImmagine.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbImmagine.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbImmagine.TabIndex = DISTANCE
        Me.rbImmagine.Tag = "12"
        Me.rbImmagine.Values.Image = CType(resources.GetObject("rbImmagine.Values.Image"), System.Drawing.Image)
        Me.rbImmagine.Values.Text = "Immagine"
        '
        'rbImageList
        '
        Me.rbImageList.AutoSize = False
        Me.rbImageList.Images.CheckedNormal = CType(resources.GetObject("rbImageList.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbImageList.Images.CheckedPressed = CType(resources.GetObject("rbImageList.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbImageList.Images.CheckedTracking = CType(resources.GetObject("rbImageList.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbImageList.Images.UncheckedNormal = CType(resources.GetObject("rbImageList.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbImageList.Images.UncheckedPressed = CType(resources.GetObject("rbImageList.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbImageList.Images.UncheckedTracking = CType(resources.GetObject("rbImageList.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbImageList.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbImageList.Location = New System.Drawing.Point(464, 90)
        Me.rbImageList.Name = "rbImageList"
        Me.rbImageList.Size = New System.Drawing.Size(143, 29)
        Me.rbImageList.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbImageList.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbImageList.TabIndex = 15
        Me.rbImageList.Tag = "13"
        Me.rbImageList.Values.Image = CType(resources.GetObject("rbImageList.Values.Image"), System.Drawing.Image)
        Me.rbImageList.Values.Text = "Lista Immagini"
        '
        'rbHIsto
        '
        Me.rbHIsto.AutoSize = False
        Me.rbHIsto.Images.CheckedNormal = CType(resources.GetObject("rbHIsto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbHIsto.Images.CheckedPressed = CType(resources.GetObject("rbHIsto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbHIsto.Images.CheckedTracking = CType(resources.GetObject("rbHIsto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbHIsto.Images.UncheckedNormal = CType(resources.GetObject("rbHIsto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbHIsto.Images.UncheckedPressed = CType(resources.GetObject("rbHIsto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbHIsto.Images.UncheckedTracking = CType(resources.GetObject("rbHIsto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbHIsto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbHIsto.Location = New System.Drawing.Point(607, 3)
        Me.rbHIsto.Name = "rbHIsto"
        Me.rbHIsto.Size = New System.Drawing.Size(143, 29)
        Me.rbHIsto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbHIsto.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbHIsto.TabIndex = 16
        Me.rbHIsto.Tag = "14"
        Me.rbHIsto.Values.Image = CType(resources.GetObject("rbHIsto.Values.Image"), System.Drawing.Image)
        Me.rbHIsto.Values.Text = "Istogramma H"
        '
        'rbQuadrante
        '
        Me.rbQuadrante.AutoSize = False
        Me.rbQuadrante.Images.CheckedNormal = CType(resources.GetObject("rbQuadrante.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbQuadrante.Images.CheckedPressed = CType(resources.GetObject("rbQuadrante.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbQuadrante.Images.CheckedTracking = CType(resources.GetObject("rbQuadrante.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbQuadrante.Images.UncheckedNormal = CType(resources.GetObject("rbQuadrante.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbQuadrante.Images.UncheckedPressed = CType(resources.GetObject("rbQuadrante.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbQuadrante.Images.UncheckedTracking = CType(resources.GetObject("rbQuadrante.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbQuadrante.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbQuadrante.Location = New System.Drawing.Point(607, 90)
        Me.rbQuadrante.Name = "rbQuadrante"
        Me.rbQuadrante.Size = New System.Drawing.Size(143, 29)
        Me.rbQuadrante.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbQuadrante.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbQuadrante.TabIndex = 25
        Me.rbQuadrante.Tag = "21"
        Me.rbQuadrante.Values.Image = CType(resources.GetObject("rbQuadrante.Values.Image"), System.Drawing.Image)
        Me.rbQuadrante.Values.Text = "Quadrante"
        '
        'rbMenu
        '
        Me.rbMenu.AutoSize = False
        Me.rbMenu.Images.CheckedNormal = CType(resources.GetObject("rbMenu.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbMenu.Images.CheckedPressed = CType(resources.GetObject("rbMenu.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbMenu.Images.CheckedTracking = CType(resources.GetObject("rbMenu.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbMenu.Images.UncheckedNormal = CType(resources.GetObject("rbMenu.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbMenu.Images.UncheckedPressed = CType(resources.GetObject("rbMenu.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbMenu.Images.UncheckedTracking = CType(resources.GetObject("rbMenu.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbMenu.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbMenu.Location = New System.Drawing.Point(750, 3)
        Me.rbMenu.Name = "rbMenu"
        Me.rbMenu.Size = New System.Drawing.Size(94, 29)
        Me.rbMenu.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbMenu.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbMenu.TabIndex = 22
        Me.rbMenu.Tag = "20"
        Me.rbMenu.Values.Image = CType(resources.GetObject("rbMenu.Values.Image"), System.Drawing.Image)
        Me.rbMenu.Values.Text = "Menu"
        '
        'rbVIsto
        '
        Me.rbVIsto.AutoSize = False
        Me.rbVIsto.Images.CheckedNormal = CType(resources.GetObject("rbVIsto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbVIsto.Images.CheckedPressed = CType(resources.GetObject("rbVIsto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbVIsto.Images.CheckedTracking = CType(resources.GetObject("rbVIsto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbVIsto.Images.UncheckedNormal = CType(resources.GetObject("rbVIsto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbVIsto.Images.UncheckedPressed = CType(resources.GetObject("rbVIsto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbVIsto.Images.UncheckedTracking = CType(resources.GetObject("rbVIsto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbVIsto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbVIsto.Location = New System.Drawing.Point(607, 32)
        Me.rbVIsto.Name = "rbVIsto"
        Me.rbVIsto.Size = New System.Drawing.Size(143, 29)
        Me.rbVIsto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbVIsto.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbVIsto.TabIndex = 17
        Me.rbVIsto.Tag = "15"
        Me.rbVIsto.Values.Image = CType(resources.GetObject("rbVIsto.Values.Image"), System.Drawing.Image)
        Me.rbVIsto.Values.Text = "Istogramma V"
        '
        'gbFormaPulsanteTouch
        '
        Me.gbFormaPulsanteTouch.Location = New System.Drawing.Point(754, 37)
        Me.gbFormaPulsanteTouch.Name = "gbFormaPulsanteTouch"
        '
        'gbFormaPulsanteTouch.Panel
        '
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbRecta)
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbRoundKey)
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbRoundRecta)
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbWinkey)
        Me.gbFormaPulsanteTouch.Size = New System.Drawing.Size(187, 94)
        Me.gbFormaPulsanteTouch.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFormaPulsanteTouch.TabIndex = 19
        Me.gbFormaPulsanteTouch.Text = "Forma del Pulsante"
        Me.gbFormaPulsanteTouch.Values.Heading = "Forma del Pulsante"
        '
        'rbRecta
        '
        Me.rbRecta.Location = New System.Drawing.Point(2, 36)
        Me.rbRecta.Name = "rbRecta"
        Me.rbRecta.Size = New System.Drawing.Size(90, 33)
        Me.rbRecta.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRecta.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRecta.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRecta.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRecta.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRecta.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRecta.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRecta.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRecta.TabIndex = 2
        Me.rbRecta.Values.Image = CType(resources.GetObject("rbRecta.Values.Image"), System.Drawing.Image)
        Me.rbRecta.Values.Text = "Recta"
        '
        'rbRoundKey
        '
        Me.rbRoundKey.Location = New System.Drawing.Point(92, 3)
        Me.rbRoundKey.Name = "rbRoundKey"
        Me.rbRoundKey.Size = New System.Drawing.Size(90, 33)
        Me.rbRoundKey.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundKey.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundKey.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundKey.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundKey.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRoundKey.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundKey.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundKey.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundKey.TabIndex = 1
        Me.rbRoundKey.Values.Image = CType(resources.GetObject("rbRoundKey.Values.Image"), System.Drawing.Image)
        Me.rbRoundKey.Values.Text = "RoundK"
        '
        'rbRoundRecta
        '
        Me.rbRoundRecta.Location = New System.Drawing.Point(92, 36)
        Me.rbRoundRecta.Name = "rbRoundRecta"
        Me.rbRoundRecta.Size = New System.Drawing.Size(90, 33)
        Me.rbRoundRecta.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundRecta.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundRecta.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundRecta.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundRecta.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRoundRecta.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundRecta.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundRecta.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundRecta.TabIndex = 3
        Me.rbRoundRecta.Values.Image = CType(resources.GetObject("rbRoundRecta.Values.Image"), System.Drawing.Image)
        Me.rbRoundRecta.Values.Text = "Round"
        '
        'rbWinkey
        '
        Me.rbWinkey.Checked = True
        Me.rbWinkey.Location = New System.Drawing.Point(2, 3)
        Me.rbWinkey.Name = "rbWinkey"
        Me.rbWinkey.Size = New System.Drawing.Size(90, 33)
        Me.rbWinkey.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbWinkey.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWinkey.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbWinkey.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWinkey.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWinkey.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbWinkey.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbWinkey.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWinkey.TabIndex = 0
        Me.rbWinkey.Values.Image = CType(resources.GetObject("rbWinkey.Values.Image"), System.Drawing.Image)
        Me.rbWinkey.Values.Text = "WinKey"
        '
        'rbMenuTendina
        '
        Me.rbMenuTendina.AutoSize = False
        Me.rbMenuTendina.Images.CheckedNormal = CType(resources.GetObject("rbMenuTendina.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbMenuTendina.Images.CheckedPressed = CType(resources.GetObject("rbMenuTendina.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbMenuTendina.Images.CheckedTracking = CType(resources.GetObject("rbMenuTendina.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbMenuTendina.Images.UncheckedNormal = CType(resources.GetObject("rbMenuTendina.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbMenuTendina.Images.UncheckedPressed = CType(resources.GetObject("rbMenuTendina.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbMenuTendina.Images.UncheckedTracking = CType(resources.GetObject("rbMenuTendina.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbMenuTendina.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbMenuTendina.Location = New System.Drawing.Point(750, 32)
        Me.rbMenuTendina.Name = "rbMenuTendina"
        Me.rbMenuTendina.Size = New System.Drawing.Size(188, 29)
        Me.rbMenuTendina.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbMenuTendina.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbMenuTendina.TabIndex = 31
        Me.rbMenuTendina.Tag = "22"
        Me.rbMenuTendina.Values.Image = CType(resources.GetObject("rbMenuTendina.Values.Image"), System.Drawing.Image)
        Me.rbMenuTendina.Values.Text = "Menu a Tendina"
        '
        'lwCaratteriSpeciali
        '
        Me.lwCaratteriSpeciali.BackColor = System.Drawing.Color.White
        Me.lwCaratteriSpeciali.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lwCaratteriSpeciali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwCaratteriSpeciali.ForeColor = System.Drawing.Color.Black
        Me.lwCaratteriSpeciali.Location = New System.Drawing.Point(1, 1)
        Me.lwCaratteriSpeciali.MultiSelect = False
        Me.lwCaratteriSpeciali.Name = "lwCaratteriSpeciali"
        Me.lwCaratteriSpeciali.Size = New System.Drawing.Size(1027, 236)
        Me.lwCaratteriSpeciali.TabIndex = 1
        Me.lwCaratteriSpeciali.UseCompatibleStateImageBehavior = False
        '
        'PanelTrova
        '
        Me.PanelTrova.Controls.Add(Me.chkVariabili)
        Me.PanelTrova.Controls.Add(Me.picTrovaBig)
        Me.PanelTrova.Controls.Add(Me.cmbCerca)
        Me.PanelTrova.Controls.Add(Me.txtTrova)
        Me.PanelTrova.Controls.Add(Me.lblTrova)
        Me.PanelTrova.Controls.Add(Me.lblCerca)
        Me.PanelTrova.Controls.Add(Me.TabControlTrova)
        Me.PanelTrova.Controls.Add(Me.GroupBoxImpostazioniTrova)
        Me.PanelTrova.Controls.Add(Me.GroupBoxInfoTrova)
        Me.PanelTrova.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTrova.Location = New System.Drawing.Point(1, 1)
        Me.PanelTrova.Name = "PanelTrova"
        Me.PanelTrova.Size = New System.Drawing.Size(1027, 236)
        Me.PanelTrova.TabIndex = 2
        '
        'chkVariabili
        '
        Me.chkVariabili.AutoSize = False
        Me.chkVariabili.Checked = True
        Me.chkVariabili.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVariabili.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkVariabili.Location = New System.Drawing.Point(539, 50)
        Me.chkVariabili.Name = "chkVariabili"
        Me.chkVariabili.Size = New System.Drawing.Size(202, ALTEZZA_BAR)
        Me.chkVariabili.TabIndex = 225
        Me.chkVariabili.Text = "Includi Variabili nella ricerca"
        Me.chkVariabili.Values.Text = "Includi Variabili nella ricerca"
        '
        'picTrovaBig
        '
        Me.picTrovaBig.BackColor = System.Drawing.Color.Transparent
        Me.picTrovaBig.Image = CType(resources.GetObject("picTrovaBig.Image"), System.Drawing.Image)
        Me.picTrovaBig.Location = New System.Drawing.Point(224, 3)
        Me.picTrovaBig.Name = "picTrovaBig"
        Me.picTrovaBig.Size = New System.Drawing.Size(174, 52)
        Me.picTrovaBig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTrovaBig.TabIndex = 224
        Me.picTrovaBig.TabStop = False
        '
        'cmbCerca
        '
        Me.cmbCerca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCerca.DropDownWidth = 158
        Me.cmbCerca.Location = New System.Drawing.Point(539, 5)
        Me.cmbCerca.Name = "cmbCerca"
        Me.cmbCerca.Size = New System.Drawing.Size(202, 21)
        Me.cmbCerca.TabIndex = 4
        '
        'txtTrova
        '
        Me.txtTrova.Location = New System.Drawing.Point(539, 26)
        Me.txtTrova.MaxLength = 30
        Me.txtTrova.Name = "txtTrova"
        Me.txtTrova.Size = New System.Drawing.Size(202, ALTEZZA_BAR)
        Me.txtTrova.TabIndex = 5
        Me.txtTrova.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTrova
        '
        Me.lblTrova.AutoSize = False
        Me.lblTrova.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTrova.Location = New System.Drawing.Point(438, 26)
        Me.lblTrova.Name = "lblTrova"
        Me.lblTrova.Size = New System.Drawing.Size(101, ALTEZZA_BAR)
        Me.lblTrova.TabIndex = 2
        Me.lblTrova.Values.Text = "Trova :"
        '
        'lblCerca
        '
        Me.lblCerca.AutoSize = False
        Me.lblCerca.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCerca.Location = New System.Drawing.Point(438, 5)
        Me.lblCerca.Name = "lblCerca"
        Me.lblCerca.Size = New System.Drawing.Size(101, ALTEZZA_BAR)
        Me.lblCerca.TabIndex = 1
        Me.lblCerca.Values.Text = "Cerca in :"
        '
        'TabControlTrova
        '
        Me.TabControlTrova.Controls.Add(Me.TabTrova)
        Me.TabControlTrova.Controls.Add(Me.TabSostituisci)
        Me.TabControlTrova.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlTrova.Location = New System.Drawing.Point(5, 37)
        Me.TabControlTrova.Multiline = True
        Me.TabControlTrova.Name = "TabControlTrova"
        Me.TabControlTrova.SelectedIndex = 0
        Me.TabControlTrova.Size = New System.Drawing.Size(393, 120)
        Me.TabControlTrova.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlTrova.TabIndex = 223
        '
        'TabTrova
        '
        Me.TabTrova.BackColor = System.Drawing.Color.Gainsboro
        Me.TabTrova.Controls.Add(Me.lblHelpSuccessivo)
        Me.TabTrova.Controls.Add(Me.lblHelpPrecedente)
        Me.TabTrova.Controls.Add(Me.lblHelpTrova)
        Me.TabTrova.Controls.Add(Me.btnTrova)
        Me.TabTrova.Controls.Add(Me.btnPrecedente)
        Me.TabTrova.Controls.Add(Me.btnSuccessivo)
        Me.TabTrova.Location = New System.Drawing.Point(4, 25)
        Me.TabTrova.Name = "TabTrova"
        Me.TabTrova.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTrova.Size = New System.Drawing.Size(385, 91)
        Me.TabTrova.TabIndex = 0
        Me.TabTrova.Text = "Trova"
        '
        'lblHelpSuccessivo
        '
        Me.lblHelpSuccessivo.BackColor = System.Drawing.Color.LightYellow
        Me.lblHelpSuccessivo.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpSuccessivo.ForeColor = System.Drawing.Color.Black
        Me.lblHelpSuccessivo.Image = CType(resources.GetObject("lblHelpSuccessivo.Image"), System.Drawing.Image)
        Me.lblHelpSuccessivo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHelpSuccessivo.Location = New System.Drawing.Point(179, 64)
        Me.lblHelpSuccessivo.Name = "lblHelpSuccessivo"
        Me.lblHelpSuccessivo.Size = New System.Drawing.Size(202, 25)
        Me.lblHelpSuccessivo.TabIndex = 222
        Me.lblHelpSuccessivo.Text = "Trova l'occorrenza Successiva"
        Me.lblHelpSuccessivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelpPrecedente
        '
        Me.lblHelpPrecedente.BackColor = System.Drawing.Color.LightYellow
        Me.lblHelpPrecedente.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpPrecedente.ForeColor = System.Drawing.Color.Black
        Me.lblHelpPrecedente.Image = CType(resources.GetObject("lblHelpPrecedente.Image"), System.Drawing.Image)
        Me.lblHelpPrecedente.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHelpPrecedente.Location = New System.Drawing.Point(179, 35)
        Me.lblHelpPrecedente.Name = "lblHelpPrecedente"
        Me.lblHelpPrecedente.Size = New System.Drawing.Size(202, 25)
        Me.lblHelpPrecedente.TabIndex = 221
        Me.lblHelpPrecedente.Text = "Trova l'occorrenza Precedente"
        Me.lblHelpPrecedente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelpTrova
        '
        Me.lblHelpTrova.BackColor = System.Drawing.Color.LightYellow
        Me.lblHelpTrova.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpTrova.ForeColor = System.Drawing.Color.Black
        Me.lblHelpTrova.Image = CType(resources.GetObject("lblHelpTrova.Image"), System.Drawing.Image)
        Me.lblHelpTrova.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHelpTrova.Location = New System.Drawing.Point(179, 6)
        Me.lblHelpTrova.Name = "lblHelpTrova"
        Me.lblHelpTrova.Size = New System.Drawing.Size(202, 25)
        Me.lblHelpTrova.TabIndex = 220
        Me.lblHelpTrova.Text = "Trova la prima occorrenza"
        Me.lblHelpTrova.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTrova
        '
        Me.btnTrova.Location = New System.Drawing.Point(4, 6)
        Me.btnTrova.Name = "btnTrova"
        Me.btnTrova.Size = New System.Drawing.Size(169, 25)
        Me.btnTrova.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTrova.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnTrova.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnTrova.TabIndex = 0
        Me.btnTrova.Values.Image = CType(resources.GetObject("btnTrova.Values.Image"), System.Drawing.Image)
        Me.btnTrova.Values.Text = "Trova [ALT+F5]"
        '
        'btnPrecedente
        '
        Me.btnPrecedente.Location = New System.Drawing.Point(4, 35)
        Me.btnPrecedente.Name = "btnPrecedente"
        Me.btnPrecedente.Size = New System.Drawing.Size(169, 25)
        Me.btnPrecedente.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPrecedente.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPrecedente.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnPrecedente.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnPrecedente.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnPrecedente.TabIndex = 0
        Me.btnPrecedente.Values.Image = CType(resources.GetObject("btnPrecedente.Values.Image"), System.Drawing.Image)
        Me.btnPrecedente.Values.Text = "Precedente [ALT+F6]"
        '
        'btnSuccessivo
        '
        Me.btnSuccessivo.Location = New System.Drawing.Point(4, 64)
        Me.btnSuccessivo.Name = "btnSuccessivo"
        Me.btnSuccessivo.Size = New System.Drawing.Size(169, 25)
        Me.btnSuccessivo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSuccessivo.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnSuccessivo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSuccessivo.TabIndex = 7
        Me.btnSuccessivo.Values.Image = CType(resources.GetObject("btnSuccessivo.Values.Image"), System.Drawing.Image)
        Me.btnSuccessivo.Values.Text = "Successivo [ALT+F7]"
        '
        'TabSostituisci
        '
        Me.TabSostituisci.BackColor = System.Drawing.Color.Gainsboro
        Me.TabSostituisci.Controls.Add(Me.btnSostituisci)
        Me.TabSostituisci.Controls.Add(Me.btnSostTutto)
        Me.TabSostituisci.Controls.Add(Me.txtSostituisci)
        Me.TabSostituisci.Controls.Add(Me.lblSostituisci)
        Me.TabSostituisci.Location = New System.Drawing.Point(4, 25)
        Me.TabSostituisci.Name = "TabSostituisci"
        Me.TabSostituisci.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSostituisci.Size = New System.Drawing.Size(385, 91)
        Me.TabSostituisci.TabIndex = 1
        Me.TabSostituisci.Text = "Sostituisci"
        '
        'btnSostituisci
        '
        Me.btnSostituisci.Location = New System.Drawing.Point(41, 32)
        Me.btnSostituisci.Name = "btnSostituisci"
        Me.btnSostituisci.Size = New System.Drawing.Size(303, 25)
        Me.btnSostituisci.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSostituisci.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnSostituisci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSostituisci.TabIndex = 8
        Me.btnSostituisci.Values.Image = CType(resources.GetObject("btnSostituisci.Values.Image"), System.Drawing.Image)
        Me.btnSostituisci.Values.Text = "Sostituisci [ALT+F8]"
        '
        'btnSostTutto
        '
        Me.btnSostTutto.Location = New System.Drawing.Point(41, 59)
        Me.btnSostTutto.Name = "btnSostTutto"
        Me.btnSostTutto.Size = New System.Drawing.Size(303, 25)
        Me.btnSostTutto.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSostTutto.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnSostTutto.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSostTutto.TabIndex = 4
        Me.btnSostTutto.Values.Image = CType(resources.GetObject("btnSostTutto.Values.Image"), System.Drawing.Image)
        Me.btnSostTutto.Values.Text = "Sostituisci Tutto [ALT+F9]"
        '
        'txtSostituisci
        '
        Me.txtSostituisci.Location = New System.Drawing.Point(142, SMALL_DISTANCE)
        Me.txtSostituisci.MaxLength = 30
        Me.txtSostituisci.Name = "txtSostituisci"
        Me.txtSostituisci.Size = New System.Drawing.Size(202, ALTEZZA_BAR)
        Me.txtSostituisci.TabIndex = 6
        Me.txtSostituisci.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSostituisci
        '
        Me.lblSostituisci.AutoSize = False
        Me.lblSostituisci.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSostituisci.Location = New System.Drawing.Point(41, SMALL_DISTANCE)
        Me.lblSostituisci.Name = "lblSostituisci"
        Me.lblSostituisci.Size = New System.Drawing.Size(101, ALTEZZA_BAR)
        Me.lblSostituisci.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSostituisci.StateCommon.ShortText.Color2 = System.Drawing.Color.NavajoWhite
        Me.lblSostituisci.TabIndex = 3
        Me.lblSostituisci.Values.Text = "Sostituisci con :"
        '
        'GroupBoxImpostazioniTrova
        '
        Me.GroupBoxImpostazioniTrova.Location = New System.Drawing.Point(402, 69)
        Me.GroupBoxImpostazioniTrova.Name = "GroupBoxImpostazioniTrova"
        '
        'GroupBoxImpostazioniTrova.Panel
        '
        Me.GroupBoxImpostazioniTrova.Panel.Controls.Add(Me.chkParoleIntere)
        Me.GroupBoxImpostazioniTrova.Panel.Controls.Add(Me.chkMaiuscole)
        Me.GroupBoxImpostazioniTrova.Size = New System.Drawing.Size(166, 84)
        Me.GroupBoxImpostazioniTrova.TabIndex = 221
        Me.GroupBoxImpostazioniTrova.Text = "Impostazioni"
        Me.GroupBoxImpostazioniTrova.Values.Heading = "Impostazioni"
        Me.GroupBoxImpostazioniTrova.Values.Image = CType(resources.GetObject("GroupBoxImpostazioniTrova.Values.Image"), System.Drawing.Image)
        '
        'chkParoleIntere
        '
        Me.chkParoleIntere.AutoSize = False
        Me.chkParoleIntere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkParoleIntere.Location = New System.Drawing.Point(4, SMALL_DISTANCE)
        Me.chkParoleIntere.Name = "chkParoleIntere"
        Me.chkParoleIntere.Size = New System.Drawing.Size(155, ALTEZZA_BAR)
        Me.chkParoleIntere.TabIndex = 9
        Me.chkParoleIntere.Text = "Solo Parole Intere"
        Me.chkParoleIntere.Values.Text = "Solo Parole Intere"
        '
        'chkMaiuscole
        '
        Me.chkMaiuscole.AutoSize = False
        Me.chkMaiuscole.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkMaiuscole.Location = New System.Drawing.Point(4, 30)
        Me.chkMaiuscole.Name = "chkMaiuscole"
        Me.chkMaiuscole.Size = New System.Drawing.Size(155, ALTEZZA_BAR)
        Me.chkMaiuscole.TabIndex = SMALL_DISTANCE
        Me.chkMaiuscole.Text = "Maiuscole / Minuscole"
        Me.chkMaiuscole.Values.Text = "Maiuscole / Minuscole"
        '
        'GroupBoxInfoTrova
        '
        Me.GroupBoxInfoTrova.Location = New System.Drawing.Point(581, 69)
        Me.GroupBoxInfoTrova.Name = "GroupBoxInfoTrova"
        '
        'GroupBoxInfoTrova.Panel
        '
        Me.GroupBoxInfoTrova.Panel.Controls.Add(Me.lblCntTrova)
        Me.GroupBoxInfoTrova.Panel.Controls.Add(Me.lblTotTrovati)
        Me.GroupBoxInfoTrova.Panel.Controls.Add(Me.lblLingua)
        Me.GroupBoxInfoTrova.Size = New System.Drawing.Size(160, 84)
        Me.GroupBoxInfoTrova.TabIndex = 222
        Me.GroupBoxInfoTrova.Text = "Informazioni"
        Me.GroupBoxInfoTrova.Values.Heading = "Informazioni"
        Me.GroupBoxInfoTrova.Values.Image = CType(resources.GetObject("GroupBoxInfoTrova.Values.Image"), System.Drawing.Image)
        '
        'lblCntTrova
        '
        Me.lblCntTrova.AutoSize = False
        Me.lblCntTrova.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCntTrova.Location = New System.Drawing.Point(5, 0)
        Me.lblCntTrova.Name = "lblCntTrova"
        Me.lblCntTrova.Size = New System.Drawing.Size(146, ALTEZZA_BAR)
        Me.lblCntTrova.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCntTrova.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCntTrova.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCntTrova.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCntTrova.TabIndex = 12
        Me.lblCntTrova.Values.Text = "Numero Occorrenza : x"
        Me.lblCntTrova.Visible = False
        '
        'lblTotTrovati
        '
        Me.lblTotTrovati.AutoSize = False
        Me.lblTotTrovati.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTotTrovati.Location = New System.Drawing.Point(5, ALTEZZA_BAR)
        Me.lblTotTrovati.Name = "lblTotTrovati"
        Me.lblTotTrovati.Size = New System.Drawing.Size(146, ALTEZZA_BAR)
        Me.lblTotTrovati.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTotTrovati.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
    End Sub
End Class
