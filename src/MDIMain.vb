' Declares part of the main MDI container form, which derives from a Krypton themed form: two
' user32 entry points, private editing and drawing state, layout constants, and WithEvents
' references to menu items, combo boxes, buttons, panels and list views. WithEvents lets any
' Handles clause in the class bind a handler to these controls, and the designer-generated
' attribute marks the class as one the Windows Forms designer maintains. Option Compare Text makes
' =, <>, Like and Select Case comparisons on strings in this file ignore case, following the
' system locale, so two texts that differ only in letter case compare as equal.
Option Compare Text

Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Contenitore MDI.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Enumerazioni"

    ''' <summary>
    ''' Reads the physical state of a virtual key at the moment of the call rather than from the
    ''' window message queue; the most significant bit of the key's 16-bit state is set while the
    ''' key is held down, so the result stays valid even when no key message has reached the form.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Integer
    ''' <summary>
    ''' Bound to the ANSI entry point, so lpvParam is marshaled as an ANSI string; uAction picks the
    ''' system setting to read or change, fuWinIni says whether a change is written to the user
    ''' profile and broadcast, and a nonzero return means the call succeeded.
    ''' </summary>
    Private Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByVal lpvParam As String, ByVal fuWinIni As Integer) As Integer

#End Region

#Region "Variabili Globali - Oggetti"

    ''' <summary>
    ''' Both are plain Integers that start at 0 when the form is constructed; the declaration itself
    ''' sets no lower or upper bound on them.
    ''' </summary>
    Private _heightUpDown As Integer
    Private _widthLeftRight As Integer

    ''' <summary>
    ''' Any = or &lt;&gt; test against this String within this file ignores case because of Option
    ''' Compare Text; it is Nothing until first assigned.
    ''' </summary>
    Private CarSpecialeCTRL As String
    ''' <summary>
    ''' Starts at 0 with the form; as an Integer it overflows and throws past 2,147,483,647 if it is
    ''' only ever incremented and never reset.
    ''' </summary>
    Private CntAutoSave As Integer
    '''<summary>Bitmap utilizzata per memorizzare il disegno.</summary>
    Private ImgDisegni As Bitmap
    Private Raggio As Integer
    Private Drawing As Boolean
    ''' <summary>
    ''' Until assigned, this holds the EDGEENUM value whose underlying number is 0, whether or not
    ''' the enum names such a member.
    ''' </summary>
    Private mEdge As Variabili_Costanti.EDGEENUM ' Enumerator for EDGEENUM
    Private FlgFindKey As Boolean
    ''' <summary>
    ''' One As clause covers all four names, so each is a separate Integer field starting at 0; X
    ''' and Y with W and H form a rectangle, for example 10, 20, 30, 40 spans from 10 to 40 across
    ''' and 20 to 60 down.
    ''' </summary>
    Private Obj_X, Obj_Y, Obj_W, Obj_H As Integer
    Private FlgChangeValue As Boolean

    ''' <summary>
    ''' These Boolean flags start False and change only by explicit assignment, so they reflect what
    ''' was last recorded, whereas GetAsyncKeyState reports the live key state at the time it is
    ''' called.
    ''' </summary>
    Private FlgShift As Boolean ' true se premuto il tasto shift
    Private FlgEnter As Boolean ' true se premuto il tasto enter
    Private SpessoreFormaPredef As Integer ' spessore delle forme che saranno aggiunte dall'utente
    Private FlgWinKey As Boolean ' indica se premuto il tasto win
    Private NumTacche As Integer ' indica il numero di tacche sulla barra dei led 
    Private SelObj As StrutturaOggetto ' struttura che rappresenta l'oggetto selezionato
    ''' <summary>
    ''' Being Const, the value 2 is compiled into each use; as an Integer it compares directly with
    ''' a String's Length, which is also Integer.
    ''' </summary>
    Private Const MIN_LEN_TROVA As Integer = 2 ' indica la lunghezza minima che il testo deve avere per essere ricercato
    ''' <summary>
    ''' Typed Integer, like the layout constants below, so it combines with pixel coordinates in
    ''' Integer arithmetic with no conversion.
    ''' </summary>
    Private Const MWIDTH As Integer = 2
    Private Const ALTEZZA_BAR As Integer = 20 ' variabile che definisce l'altezza minima della barra di informazione
    ''' <summary>
    ''' Two spacing steps of 10 and 14 that differ by 4; two gaps of the smaller step add up to 20,
    ''' against 28 with the larger one.
    ''' </summary>
    Private Const SMALL_DISTANCE As Integer = 10 ' distanza tra oggetti
    Private Const DISTANCE As Integer = 14 ' distanza tra oggetti
    ''' <summary>
    ''' Declared As Byte, so the constant must stay within 0 to 255 or the declaration does not
    ''' compile; in an expression with Integer operands it is widened to Integer, so a sum such as
    ''' 90 + 200 gives 290 without overflow.
    ''' </summary>
    Private Const OFFSET_NET As Byte = 90 ' distanza dei netId

#End Region

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches every Handles-bound handler from the
    ''' previous control and attaches it to the new one, so these fields should be replaced only
    ''' when that rebinding is wanted.
    ''' </summary>
    Friend WithEvents tsmAggiungiVar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCancellaVar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEditorSimbolico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRiferimentiIncrociati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmDebugger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmImpostaDataOra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmImpostaSimboliciFissi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmImpostaEditorImmagini As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmApriEditorImmagini As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmNetwork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmImporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEsporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmCheckErrori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmActivationCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLinguaPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPortaComPc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmItaliano As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInglese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPolacco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTedesco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTastiera As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmGriglia As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripComboBox exposes SelectedIndex as -1 when nothing is selected, so code reading
    ''' the choice has to allow for that value.
    ''' </summary>
    Friend WithEvents tscPortaComPc As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscTastiera As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscGriglia As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsmIcone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProtocolloTrasmissione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmBaudRateOnLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBaudRateGTS240 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tscIcone As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscProtocolloTrasmissione As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscBaudRateOnLine As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscBaudRateGTS_240 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsmGestioneNetwork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator50 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmInserisciLadder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInserisciRiga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInserisciColonna As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAggiungiLadder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCancellaLadder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAggiungiRiga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAggiungiColonna As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCancellaRiga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCancellaColonna As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Krypton buttons draw with the palette of the owning Krypton form, so their look follows the
    ''' theme applied to the form rather than per-control colors.
    ''' </summary>
    Friend WithEvents btnAltezzaG As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnLarghezzaG As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAltoG As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSinistraG As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tsmImpostazioniPagine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInfoColor As System.Windows.Forms.Label
    Friend WithEvents KryptonContextMenuItems9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    ''' <summary>
    ''' A ContextMenuStrip stays hidden until it is shown, either through a control's
    ''' ContextMenuStrip property or by an explicit Show call.
    ''' </summary>
    Friend WithEvents ContextMenuGestPrj As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiInserisci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAggiungi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAggiungiX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelStrumentiInside As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' With the HScrollBar defaults of Minimum 0, Maximum 100 and LargeChange 10, the user can drag
    ''' or click only up to Value 91, that is Maximum minus LargeChange plus 1; setting Value in
    ''' code can reach 100.
    ''' </summary>
    Friend WithEvents HScrollBarStrumenti As System.Windows.Forms.HScrollBar
    Friend WithEvents tsbMostraCommenti As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmiOpzioniPagina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The order of columns in a ListView comes from its Columns collection, not from the order in
    ''' which these header fields are declared.
    ''' </summary>
    Friend WithEvents ColHeaderMacPVal1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderMacRVal1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSelect As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbListaOggettiGraph As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' As a ToolStripLabel, it shows text inside a tool strip and takes no keyboard input of its
    ''' own.
    ''' </summary>
    Friend WithEvents lblPassword As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator57 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmCompilaInviaPag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCompilaInviaPLC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCompilaInviaPag As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCompilaInviaPLC As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmVaiRiga As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ButtonSpec lives in the header of a Krypton header group rather than on the form surface,
    ''' so its Click event fires from that header.
    ''' </summary>
    Friend WithEvents btnSpecVarPagina As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PanelVarPagina As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Each row's SubItems line up with the column headers by index, so a row needs one subitem per
    ''' column, counting the row's own text as the first, for every cell to be filled.
    ''' </summary>
    Friend WithEvents lwVarPagina As System.Windows.Forms.ListView
    Friend WithEvents ColHeaderIdVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderNomeVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderTipoVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderAddrVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderSimbVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderMinVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderMaxVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDimVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDigVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDecVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderGrandVarP As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A KryptonSplitContainer hosts two panels, and the splitter moves the boundary between them
    ''' within the minimum sizes set for each panel.
    ''' </summary>
    Friend WithEvents KryptonSplitContainerVarPag As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents btnVarUP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnVarDOWN As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblHelpVarPagina As System.Windows.Forms.Label
    Friend WithEvents rbQuadrante As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents tsmToolQuadrante As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColHeaderXVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderYVarP As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblHelpTrova As System.Windows.Forms.Label
    Friend WithEvents GroupBoxInfoTrova As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxImpostazioniTrova As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents tsmRemoteControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tscInvioSerRem As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsmConvertiColore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDownloadLogFlash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTema As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each theme entry is a separate ToolStripMenuItem, so keeping one checked mark across the
    ''' group takes explicit Checked handling, because ToolStripMenuItems are not mutually exclusive
    ''' on their own.
    ''' </summary>
    Friend WithEvents tsmTemaOffice2010Blue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Silver As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Black As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTemaSparkleOrange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaSparklePurple As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaSparkleBlue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator55 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTemaProfessionalSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaProfessionalOffice2003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuSeparator2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuItems11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    ''' <summary>
    ''' A KryptonContextMenuItem raises Click only when chosen from a Krypton context menu that
    ''' contains it.
    ''' </summary>
    Friend WithEvents cmiImpostazioniVariabile As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmSfondo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator78 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOpzioniPagina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOpzioniProgetto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpessore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblSpessore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmAutoControlloPagine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmControlloPagine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmConfigProtEth As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Last of the WithEvents menu references; like the others, it is Nothing until the designer's
    ''' initialization creates and assigns the control.
    ''' </summary>
    Friend WithEvents tsmTxAppliPagHTML As System.Windows.Forms.ToolStripMenuItem

End Class
