' Declares the controls and private state of a Krypton form for one partial class. The WithEvents
' fields let methods elsewhere in the class bind to control events through Handles clauses, and
' Dispose releases the component container before the base form. Option Compare Text makes string
' comparisons in this file case-insensitive, using the system locale's text sort order.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), never on the
        ' finalizer path. The Nothing check is needed because the container may never have been
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, after the container has been released, so the form's
        ' own handle and child controls are torn down last.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend exposes these controls to the whole assembly. Because they are WithEvents, assigning
    ''' a new control to one of these fields moves its Handles-bound methods from the old instance
    ''' to the new one.
    ''' </summary>
    Friend WithEvents rbPulsanteImmagine As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PicImmagineP As System.Windows.Forms.PictureBox
    Friend WithEvents PicImmagineR As System.Windows.Forms.PictureBox
    Friend WithEvents btnCopia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnIncolla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CheckSetKey As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents btnEstraiImmagine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbComMacPrintP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbComMacPrintR As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnTaglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbImmagine As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnShapeKey As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbPulsanteTesto65536Colori As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbPulsanteImmagine65536Colori As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Panel65536Colori As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkPulsanteTrasparente As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblKeyCode As System.Windows.Forms.Label
    Friend WithEvents lblBorderColor As System.Windows.Forms.Label
    Friend WithEvents lblColoreBordo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUdmSpessore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSpessore As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSpessore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxSpessore As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbShapePredef As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbShapeSfondo As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbNessuna As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents gbFormaPulsanteTouch As ComponentFactory.Krypton.Toolkit.KryptonGroupBox

    Dim MaxValueText As Integer
    Dim Save_nZoom As Double

    Dim ToolKey As Integer
    Dim Ref_X, Ref_Y As Integer

    Dim ImgKey As Bitmap

    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until a ReDim; indexing it before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Dim FlgChangeImg() As Boolean

    Dim mEdge As Variabili_Costanti.EDGEENUM

    Dim CopiaTastoTouchSelezionato As StrutturaTestoKeyTouch

End Class
