' Cancels the form: if the shared FlgChangeSimb flag is set it first calls AggiornaSimbolici, then
' clears FlgOK and closes.
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.Runtime.InteropServices

Partial Public Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents lblAvviso As System.Windows.Forms.Label
    Private WithEvents lblHelpF12 As System.Windows.Forms.Label

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnAnnulla.Click

        If Variabili_Costanti.FlgChangeSimb Then
            AggiornaSimbolici()
        End If

        ' FlgOK is cleared before Close, so any code that reads it once the form has closed sees a
        ' cancelled result.
        FlgOK = False
        Me.Close()

    End Sub

End Class
