Namespace Dialogs
Partial Class frmOptions
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
End Namespace
