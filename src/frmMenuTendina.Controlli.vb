Option Compare Text

' Controls that frmMenuTendina.Designer.vb creates and configures.
Partial Public Class frmMenuTendina
    ''' <summary>
    ''' Declares the form's controls as WithEvents fields, so handler methods elsewhere in the class
    ''' can bind to them with Handles clauses, and those bindings follow a field when it is
    ''' reassigned. Each field is Nothing until the constructor's InitializeComponent call assigns
    ''' it, so no control can be used before construction ends. Dispose releases the components
    ''' container together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' All four group boxes, and PanelRiga, use KryptonGroupBox, so Krypton styling applies to them
    ''' as one set.
    ''' </summary>
    Friend WithEvents GroupBoxCaratteriSpeciali As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxGrafica As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxImpostazioni As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxTastiera As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents PanelRiga As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents PanelTendina As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnTastCirillico As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbDimCarattere As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblAnteprima As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' lblBackColor, lblForeColor and lblTitolo are plain WinForms labels, not Krypton ones, so
    ''' Krypton palettes do not restyle them.
    ''' </summary>
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents lblColore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDimensione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFont As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents lblIndPLCP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfoDim As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMacroP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumElementi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPortaCOMP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSfondo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTesto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lwCaratteriSpeciali As System.Windows.Forms.ListView
    Friend WithEvents picAnteprima As System.Windows.Forms.PictureBox
    Friend WithEvents picFreccia As System.Windows.Forms.PictureBox
    Friend WithEvents rbRiga2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRiga3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRiga4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRiga5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRiga6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRiga7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRiga8 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

    ''' <summary>
    ''' This explicit constructor replaces the default one, so it must keep calling
    ''' InitializeComponent, or every control field stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, when disposing is True,
        ' never from a finalizer. A container that was never created is skipped.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' The base call runs in both cases, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
