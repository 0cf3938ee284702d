Namespace Community

    ''' <summary>
    ''' The browser a bookmark row comes from (browser_id). Community results come from none.
    ''' </summary>
    Friend Enum eBrowserType
        eNone = -1
    End Enum

    ''' <summary>
    ''' The search a library result comes from (type_id of its bookmark).
    ''' </summary>
    Friend Enum eSearchEngines
        tAllBooksellers
    End Enum

End Namespace
