' Gives the options form a finalizer that runs Dispose(False) and ignores any exception it throws.
Namespace Dialogs
Partial Public Class frmOptions
Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Protected Overrides Sub Finalize()
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
