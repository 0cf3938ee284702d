Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.WebBrowserEx.Controls

Namespace Forms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


End Class
End Namespace
