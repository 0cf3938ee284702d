Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports SolroRa.Controls.DataViewColumns

Namespace Forms
	Partial Public Class frmMain
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    End Class
End Namespace
