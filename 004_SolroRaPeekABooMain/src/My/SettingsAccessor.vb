<HideModuleName(), DebuggerNonUserCode()>
Friend Module SettingsAccessor

    ''' <summary>
    ''' All callers share the single default settings instance.
    ''' </summary>
    Friend Function GetSettings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module
