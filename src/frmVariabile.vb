' Declares the controls and private state of a Krypton-styled form, plus the Dispose override that
' releases its component container. Option Compare Text makes string comparisons with operators
' such as = and <> in this file case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), never from the
        ' finalizer path, and only if it was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own window resources are released even
        ' when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses in the class bind to these controls' events and
    ''' rebinds them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents GroupBoxScaleVal As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnMassimo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkSWAP As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PanelIsto3D As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    Friend WithEvents chkHIDDEN As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblHelpDataRead As System.Windows.Forms.Label
    Friend WithEvents PanelMovingOBJ As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtMovingMaxY As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMovingMaxY As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMovingMinY As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMovingMinY As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMovingMaxX As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMovingMaxX As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMovingMinX As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMovingMinX As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUdmTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtVDelta As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblVDelta As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtVTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblVTime As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ''' <summary>
    ''' These Boolean fields start as False until code sets them.
    ''' </summary>
    Private FlgLoad As Boolean
    Private FlgChangeInd As Boolean
    Private FlgChangeSim As Boolean
    ''' <summary>
    ''' Both collections start as Nothing, so they must be assigned before they are indexed or
    ''' enumerated.
    ''' </summary>
    Private TmpElencoStr As List(Of StrutturaVarStr)
    Private TmpElencoObj As String()
    ''' <summary>
    ''' These strings start as Nothing, and comparisons against them in this file ignore case.
    ''' </summary>
    Private SaveRef_0 As String
    Private SaveRef_1 As String

End Class
