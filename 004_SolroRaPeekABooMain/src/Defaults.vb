Friend Module Defaults
    ''' <summary>
    ''' A public field rather than a constant, so any code can change it at run time.
    ''' </summary>
    Public DefaultLimit As Integer = 17

    ''' <summary>
    ''' The program's states and modes under one name: licence states, community search modes,
    ''' account-summary choices, machine speed (Slow below Fast) and the start views.
    ''' </summary>
    Friend Enum CommunitySelectMode
        Unknown
        TrialLicense
        TrialExpired
        Registered
        Purchased
        Premium
        Restricted
        Limited
        TopSearch
        Synchronize
        BackupSynchronize
        KeepBoth
        KeepSummary
        Slow
        Fast
        icWelcome
        icSearch
        icDownload
    End Enum

    ''' <summary>
    ''' Option_Folder_View keeps 0 to 3; each number is both a tree grouping and the list view
    ''' shown with it.
    ''' </summary>
    Friend Enum FolderGrouping
        DirectoryView = 0
        WebsiteView = 1
        AlphabeticView = 2
        TaggedItemsView = 3
        List = DirectoryView
        Thumbnail = WebsiteView
        Icon = AlphabeticView
        Detail = TaggedItemsView
    End Enum

    Friend Enum AccountType
        Any
        Community
        AccountID
        Account_User_Name
        Account_User_Email
        Account_User_Password
    End Enum

    Friend Enum CommunitySelection
        BOOKMARK
        GALLERY
        WEBSITE
        FavoritesWeb
        FavoritesMapped
        FavoritesGroup
        Groups_for_My_Users
        Users_for_Public_Studies
        Members_for_Selected_Groups
    End Enum

    ''' <summary>
    ''' Kinds of entry that are no longer synchronized; numbered past the stored bookmark types (0
    ''' to 7), so no stored bookmark is taken for one of them.
    ''' </summary>
    Friend Enum BookmarkType
        Folder = 8
        Picture
        Program
    End Enum

    Friend Enum ItemCategory
        None
    End Enum

    Friend Delegate Sub StringNotifyHandler(ByVal sender As Object, ByVal value As String)
    Friend Delegate Sub ObjectNotifyHandler(ByVal sender As Object, ByVal e As BookmarkEventArgs)
    Friend Delegate Sub PayloadCallback(ByVal payload As ManagementObjectWrapper)
End Module
