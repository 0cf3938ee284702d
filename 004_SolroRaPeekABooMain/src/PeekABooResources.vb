' SolroRa.PeekABoo.Resources, which the log viewer and the account dialog read. The texts are not
' in the repository: each is a placeholder whose value is its name. The e-mail pattern is written
' out, as a placeholder would refuse every address.
Namespace Global.SolroRa.PeekABoo.Resources
    Friend Module LogViewerStrings
        Friend Const strReportName As String = "strReportName"
        Friend Const strTitleError As String = "strTitleError"
        Friend Const strTitleSaveAs As String = "strTitleSaveAs"
        Friend Const strNoPrintToolInst As String = "strNoPrintToolInst"
    End Module

    Friend Module Compatibility
        Friend Const Main_Compatability_Initialize As String = "Main_Compatability_Initialize"
    End Module

    Friend NotInheritable Class Resources
        Friend Const EmailAddressRegEx As String = "^[^@\s]+@[^@\s]+\.[^@\s]+$"
    End Class
End Namespace
