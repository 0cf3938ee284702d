Namespace My
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeyword("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Solrora.PeekABoo.Junior.My.MySettings
            Get
                Return Global.Solrora.PeekABoo.Junior.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
