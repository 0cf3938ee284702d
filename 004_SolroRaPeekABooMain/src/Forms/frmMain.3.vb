Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
End Namespace
