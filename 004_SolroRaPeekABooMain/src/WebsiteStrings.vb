''' <summary>
''' Where Internet Explorer keeps the addresses typed into its address bar (values url1, url2, ...).
''' </summary>
Friend NotInheritable Class WebsiteStrings
    Friend Const URLsRegistrySection As String = "Software\Microsoft\Internet Explorer\TypedURLs"
    Friend Const regValue As String = "url{0}"
    Friend Const WWW As String = "www."
End Class
