Imports System.IO.Ports
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Printing

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Codice generato da Progettazione Windows Form "

#End Region

End Class
