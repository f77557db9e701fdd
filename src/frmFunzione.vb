' Declares the designer-maintained part of a Krypton-themed Windows Forms dialog: the control
' fields it lays out, the container that owns its nonvisual components, and four private fields of
' form state used by the rest of the partial class. The controls come in parallel sets told apart
' by the suffixes _0 to _3, plus an unsuffixed set and a BIT set, each built from the same kinds
' of text boxes, labels, buttons, radio pairs, panels, spinners and combo boxes. Declaring every
' control WithEvents lets handlers elsewhere in the class attach with Handles clauses. Dispose
' releases the component container before handing off to the base form. Option Compare Text makes
' string comparisons with =, <, > and Like in this file case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call. On the finalizer path, managed
        ' components may already be finalized, so they are left alone. The Nothing check covers a
        ' form that never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths and comes last, so the base form releases its own handle and child
        ' controls after the components owned here are gone.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Holds the nonvisual components created with this form, so that the single Dispose call above
    ''' releases all of them together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend exposes each control to other code in the assembly. WithEvents is what allows Handles
    ''' clauses in the other part of the class to bind to it.
    ''' </summary>
    Friend WithEvents btnSfogliaDati_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabConst_2 As System.Windows.Forms.TabPage
    Friend WithEvents txtCostante_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCostante_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' This is the only TabControl declared here. The TabPage fields are standard Windows Forms
    ''' pages rather than Krypton types, unlike most of the other controls.
    ''' </summary>
    Friend WithEvents TabDato_3 As System.Windows.Forms.TabControl
    Friend WithEvents TabDATA_3 As System.Windows.Forms.TabPage
    Friend WithEvents chkPuntatore_3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnSalvaComm_3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb_3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaDati_3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabConst_3 As System.Windows.Forms.TabPage
    Friend WithEvents txtCostante_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCostante_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabLabel_1 As System.Windows.Forms.TabPage
    Friend WithEvents txtNome_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNome_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabLabel_0 As System.Windows.Forms.TabPage
    Friend WithEvents txtNome_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNome_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabBit_0 As System.Windows.Forms.TabPage
    Friend WithEvents txtBit_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblBit_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' The unsuffixed save, write and browse buttons and their text boxes and labels follow the
    ''' same pattern as the _3 group, without a suffix.
    ''' </summary>
    Friend WithEvents btnSalvaComm As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommOp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabLabel_2 As System.Windows.Forms.TabPage
    Friend WithEvents txtNome_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNome_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Radio buttons come in pairs for each suffix. When a pair shares a parent container, checking
    ''' one automatically clears the other.
    ''' </summary>
    Friend WithEvents rbHEX_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbHEX_3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC_3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbHEX_2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC_2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbHEX_1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC_1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    ''' <summary>
    ''' Each suffix also gets a DomainUpDown, a KryptonPanel and a second radio pair. Because the
    ''' panel is its own container, radio buttons placed in it exclude each other independently of
    ''' any pair outside it.
    ''' </summary>
    Friend WithEvents dudSegno_0 As System.Windows.Forms.DomainUpDown
    Friend WithEvents PanelSegno_0 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbConSegno_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSenzaSegno_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents dudSegno_2 As System.Windows.Forms.DomainUpDown
    Friend WithEvents PanelSegno_2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbConSegno_2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSenzaSegno_2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents dudSegno_1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents PanelSegno_1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbConSegno_1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSenzaSegno_1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PanelSegno_3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbConSegno_3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSenzaSegno_3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents dudSegno_3 As System.Windows.Forms.DomainUpDown
    ''' <summary>
    ''' These are plain Windows Forms Labels rather than KryptonLabels, so they do not pick up the
    ''' Krypton palette styling the way the other labels do.
    ''' </summary>
    Friend WithEvents lblVarFB_3 As System.Windows.Forms.Label
    Friend WithEvents lblVarFB_0 As System.Windows.Forms.Label
    Friend WithEvents lblVarFB_2 As System.Windows.Forms.Label
    Friend WithEvents lblVarFB_1 As System.Windows.Forms.Label
    Friend WithEvents lblVarFB As System.Windows.Forms.Label
    Friend WithEvents cmbData_0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbData_3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbData_2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbData_1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblData_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblData_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblData_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblData_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' TabPage here and ToolTip below are written without a namespace. They resolve through
    ''' project-level imports, because this file itself imports only InteropServices.
    ''' </summary>
    Friend WithEvents TabSYS_2 As TabPage
    Friend WithEvents chkSys03 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblInfoSys As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitleSys As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkSys05 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSys04 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnSfogliaBit As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSalvaCommBIT As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblSimbolicoBIT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnScriviSimbBIT As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblCommentoBIT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCommentoBIT As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimbBIT As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ToolTipHelp As ToolTip

    ''' <summary>
    ''' Dim at class level declares Private fields that every part of this partial class shares.
    ''' IdFun starts at 0 and both flags start at False until code elsewhere assigns them.
    ''' </summary>
    Dim CompToCheck As StrutturaComponente
    Dim IdFun As Integer
    Dim FlgChangeInd As Boolean
    Dim FlgChangeSim As Boolean
End Class
