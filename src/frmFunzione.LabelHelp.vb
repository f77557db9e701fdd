' Declares, as one part of the partial form class, Label fields held WithEvents so handlers in the
' class can bind to them through Handles clauses.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmFunzione
    Inherits KryptonForm

    Private WithEvents lblHelp_2 As Label

    Private WithEvents lblHelp_3 As Label

#Region "Tab Label"
    Private WithEvents lblHelp_1 As Label
#End Region

#Region "Tab Bit"
    Private WithEvents lblHelpBit_0 As Label
#End Region

    'Decimale Esadecimale
    Private WithEvents lblDECHEX_0 As Label

    ''' <summary>
    ''' These fields have no initializers, so their declaration order has no effect.
    ''' </summary>
    Private WithEvents lblDECHEX_3 As Label

    Private WithEvents lblDECHEX_2 As Label

    Private WithEvents lblDECHEX_1 As Label


End Class
