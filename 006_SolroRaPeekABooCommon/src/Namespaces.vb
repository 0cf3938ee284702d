' The namespaces under SolroRa.PeekABoo.Common that 004 imports, each with what 004 uses from it.

Namespace Classes.Settings
    ''' <summary>
    ''' Name prefixes of the files in the log folder, as the log viewer sorts them: logs, their
    ''' backups and traces. No prefix starts another, so each file lands in one group.
    ''' </summary>
    Public NotInheritable Class ApplicationSettings
        Public Const LogFileName As String = "Events"
        Public Const LogBackupFileName As String = "Backup"
        Public Const TraceFileName As String = "Trace"
    End Class
End Namespace

Namespace Enumerations
    ''' <summary>
    ''' The bookmark_type values: the three browsers, external programs, and the community's
    ''' suggested sites, library and company library (5 to 7, as 008 reads them).
    ''' </summary>
    Public Enum BookMarkTypes
        IE = 0
        Firefox = 1
        Chrome = 2
        ExternalApps = 3
        SuggestedSite = 5
        GuideLibrary = 6
        GuideLibraryCompany = 7
    End Enum
End Namespace

' Imported by 004, nothing used from them.
Namespace Bookmark.HTML
End Namespace
Namespace Controls
End Namespace
Namespace Features
End Namespace
Namespace Forms
End Namespace
Namespace Notification
End Namespace
Namespace Utils
End Namespace
Namespace Web
End Namespace
