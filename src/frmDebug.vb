' Declares the designer half of a Krypton debug window: a data grid listing monitored variables
' (address, symbolic name, type, size, current value) with edit and write-value button columns,
' on/off and serial/remote radio buttons, a write-speed text box, log-file controls and a timer.
' The private fields at the end hold the window's working state: the list of variables to watch
' and a few Boolean flags. Dispose releases the designer's component container before handing off
' to the Krypton base form.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Drawing2D
Imports System.Drawing 'serve per gradiant-labels.
Imports System.Windows.Forms.DataGridView
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not from the finalizer, and it
        ' stays Nothing when the designer created no components that need it, hence the null
        ' check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's handle and child controls are freed even
        ' when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and Friend exposes each control to
    ''' code in the same assembly.
    ''' </summary>
    Friend WithEvents PanelDebugger As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SplitContainerDebugger As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents dgvDebugger As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents rbDebugON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDebugOFF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblVelocitaScrittura As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCancellaDebug As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiDebug As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblComSettings As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update the grid
    ''' without marshalling.
    ''' </summary>
    Friend WithEvents TimerDebug As System.Windows.Forms.Timer
    Friend WithEvents chkScriviFileLog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SplitContainerPrincipale As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents lblFileLog As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lblKeyOnOff As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbSeriale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRemoto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PanelSerRem As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtVelocitaScrittura As System.Windows.Forms.TextBox
    Friend WithEvents chkDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkALL As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    ''' <summary>
    ''' A KryptonCheckSet keeps at most one of its check buttons checked, so it makes chkDATA and
    ''' chkALL act as alternatives.
    ''' </summary>
    Friend WithEvents CheckSetDebug As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents ColModifica As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDimensione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValoreAttuale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColScriviValore As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btnCopiaPrimoData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDataDefault As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDownloadLog As ComponentFactory.Krypton.Toolkit.KryptonButton

    ''' <summary>
    ''' There is no initializer, so the list is Nothing until it is assigned, and any use before
    ''' that throws.
    ''' </summary>
    Private TmpElencoDebug As List(Of StrutturaVarDebug) 'qua salvo l'elenco delle variabil da monitorare.

    Private FlgSaveCheckLog As Boolean 'flag che indica se stato salvato l'elenco log da trasferire sul dispositivo mobile.

    ''' <summary>
    ''' Like FlgSaveCheckLog, this flag and the two below start as False because none of them has an
    ''' initializer.
    ''' </summary>
    Private SaveStato As Boolean

    Private FlgOpenDebug As Boolean

    Private LastStato As Boolean

End Class
