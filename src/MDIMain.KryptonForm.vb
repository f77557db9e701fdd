Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
