<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaVarExt
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaVarExt))
        Me.PanelVarExt = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lwVarExt = New System.Windows.Forms.ListView
        Me.ColHeaderIdExt = New System.Windows.Forms.ColumnHeader(84)
        Me.ColHeaderNomeExt = New System.Windows.Forms.ColumnHeader
        Me.ColHeaderSerExt = New System.Windows.Forms.ColumnHeader
        Me.ColHeaderNodoExt = New System.Windows.Forms.ColumnHeader
        Me.ColHeaderOrigineExt = New System.Windows.Forms.ColumnHeader
        Me.ColHeaderDataDest = New System.Windows.Forms.ColumnHeader
        Me.ColHeaderDimensione = New System.Windows.Forms.ColumnHeader
        Me.ColHeaderOpzioni = New System.Windows.Forms.ColumnHeader
        Me.btnModificaVariabile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiVar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.PanelVarExt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVarExt.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelVarExt
        '
        Me.PanelVarExt.Controls.Add(Me.lwVarExt)
        Me.PanelVarExt.Controls.Add(Me.btnModificaVariabile)
        Me.PanelVarExt.Controls.Add(Me.btnAggiungiVar)
        Me.PanelVarExt.Controls.Add(Me.btnAnnulla)
        Me.PanelVarExt.Controls.Add(Me.btnOK)
        Me.PanelVarExt.Controls.Add(Me.lblTitolo)
        Me.PanelVarExt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVarExt.Location = New System.Drawing.Point(0, 0)
        Me.PanelVarExt.Name = "PanelVarExt"
        Me.PanelVarExt.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelVarExt.Size = New System.Drawing.Size(662, 283)
        Me.PanelVarExt.TabIndex = 0
        '
        'lwVarExt
        '
        Me.lwVarExt.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.lwVarExt.AllowDrop = True
        Me.lwVarExt.BackColor = System.Drawing.Color.Silver
        Me.lwVarExt.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHeaderIdExt, Me.ColHeaderNomeExt, Me.ColHeaderSerExt, Me.ColHeaderNodoExt, Me.ColHeaderOrigineExt, Me.ColHeaderDataDest, Me.ColHeaderDimensione, Me.ColHeaderOpzioni})
        Me.lwVarExt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lwVarExt.ForeColor = System.Drawing.Color.Black
        Me.lwVarExt.FullRowSelect = True
        Me.lwVarExt.GridLines = True
        Me.lwVarExt.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwVarExt.Location = New System.Drawing.Point(12, 31)
        Me.lwVarExt.MultiSelect = False
        Me.lwVarExt.Name = "lwVarExt"
        Me.lwVarExt.Size = New System.Drawing.Size(638, 190)
        Me.lwVarExt.TabIndex = 225
        Me.lwVarExt.UseCompatibleStateImageBehavior = False
        Me.lwVarExt.View = System.Windows.Forms.View.Details
        '
        'ColHeaderIdExt
        '
        Me.ColHeaderIdExt.Text = "Id"
        Me.ColHeaderIdExt.Width = 50
        '
        'ColHeaderNomeExt
        '
        Me.ColHeaderNomeExt.Text = "Nome Variabile"
        Me.ColHeaderNomeExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderNomeExt.Width = 130
        '
        'ColHeaderSerExt
        '
        Me.ColHeaderSerExt.Text = "Seriale"
        Me.ColHeaderSerExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderSerExt.Width = 100
        '
        'ColHeaderNodoExt
        '
        Me.ColHeaderNodoExt.Text = "Indirizzo di Nodo"
        Me.ColHeaderNodoExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderNodoExt.Width = 110
        '
        'ColHeaderOrigineExt
        '
        Me.ColHeaderOrigineExt.Text = "Indirizzo di Origine"
        Me.ColHeaderOrigineExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderOrigineExt.Width = 120
        '
        'ColHeaderDataDest
        '
        Me.ColHeaderDataDest.Text = "Data Destinazione"
        Me.ColHeaderDataDest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDataDest.Width = 120
        '
        'ColHeaderDimensione
        '
        Me.ColHeaderDimensione.Text = "Dimensione"
        Me.ColHeaderDimensione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDimensione.Width = 110
        '
        'ColHeaderOpzioni
        '
        Me.ColHeaderOpzioni.Text = "Opzioni"
        Me.ColHeaderOpzioni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderOpzioni.Width = 110
        '
        'btnModificaVariabile
        '
        Me.btnModificaVariabile.Location = New System.Drawing.Point(199, 227)
        Me.btnModificaVariabile.Name = "btnModificaVariabile"
        Me.btnModificaVariabile.Size = New System.Drawing.Size(181, 44)
        Me.btnModificaVariabile.TabIndex = 224
        Me.btnModificaVariabile.Values.Image = CType(resources.GetObject("btnModificaVariabile.Values.Image"), System.Drawing.Image)
        Me.btnModificaVariabile.Values.Text = "Modifica Variabile [F2]"
        '
        'btnAggiungiVar
        '
        Me.btnAggiungiVar.Location = New System.Drawing.Point(12, 227)
        Me.btnAggiungiVar.Name = "btnAggiungiVar"
        Me.btnAggiungiVar.Size = New System.Drawing.Size(181, 44)
        Me.btnAggiungiVar.TabIndex = 223
        Me.btnAggiungiVar.Values.Image = CType(resources.GetObject("btnAggiungiVar.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiVar.Values.Text = "Aggiungi Variabile [F1]"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(556, 227)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 221
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(456, 227)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 220
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(662, 25)
        Me.lblTitolo.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 219
        Me.lblTitolo.Values.Text = "Seleziona la nuova variabile dall' elenco :"
        '
        'frmSceltaVarExt
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(662, 283)
        Me.Controls.Add(Me.PanelVarExt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaVarExt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scelta Variabile Esterna"
        CType(Me.PanelVarExt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVarExt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelVarExt As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaVariabile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiVar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lwVarExt As System.Windows.Forms.ListView
    Friend WithEvents ColHeaderIdExt As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderNomeExt As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderSerExt As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderNodoExt As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderOrigineExt As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDataDest As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDimensione As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderOpzioni As System.Windows.Forms.ColumnHeader
End Class
