' On finalization the form calls Dispose(False), ignores any exception, then runs base
' finalization.
Namespace Community


Partial Class frmCommunitySelect
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Protected Overrides Sub Finalize()
        Try
            Dispose(False)
        Catch ex As Exception
        End Try
        ' Reached even when Dispose throws, because the empty Catch discards the exception.
        MyBase.Finalize()
    End Sub
End Class

End Namespace
