Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents DLC_Manager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Sub New()

        mEdge = Variabili_Costanti.EDGEENUM.None
        FlgFindKey = False

        ' Chiamata obbligatoria per il progettista.
        InitializeComponent()

    End Sub

    Private WithEvents MainToolStripContainer As System.Windows.Forms.ToolStripContainer
    Private WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents MainSplitContainerHorizontal As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private WithEvents GroupGestioneProgetto As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents buttonSpecLeftRight As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents MainSplitContainerVertical As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private WithEvents buttonSpecUpDown As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents ToolStripStandard As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbApri As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalvaConNome As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbStampa As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmModifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmStrumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLadder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOpzioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmNuovaLista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAutoSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmImportaTesti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEsportaTesti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmGestioneTesti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLeggiEEprom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmScriviEEprom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmRecentFile1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecentFile2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecentFile3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecentFile4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAnnulla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRipeti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTaglia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmIncolla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTagliaPagina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCopiaPagina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmIncollaPagina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTaglia As System.Windows.Forms.ToolStripButton
End Class
