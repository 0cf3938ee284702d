''' <summary>
''' How the panel groups the bookmarks; kept by number in Option_Display_View.
''' </summary>
Friend Enum DisplayView
    Folders = 0
    WebSites = 1
    Alphabetical = 2
    Tags = 3
End Enum
