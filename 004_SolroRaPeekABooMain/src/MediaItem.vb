''' <summary>
''' Public fields describing one media entry: a thumbnail image, text details, a vote count, and
''' featured and hidden flags.
''' </summary>
Public NotInheritable Class MediaItem
    Public Thumbnail As Image
    Public Title As String
    Public Votes As Integer
    Public Link As String
    Public IsFeatured As Boolean
    Public Subtitle As String
    Public Author As String
    Public IsHidden As Boolean
End Class
