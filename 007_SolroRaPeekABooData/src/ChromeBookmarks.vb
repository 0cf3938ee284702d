Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Chrome's Bookmarks file (JSON): checksum, roots and version. Members the program does not read
''' are kept in ExtraData, so that a save writes them back as they were.
''' </summary>
Public Class ChromeBookmarks
    Public checksum As String
    Public roots As ChromeRoots
    Public version As Integer = 1
    <JsonExtensionData> Public ExtraData As IDictionary(Of String, JToken)
End Class

''' <summary>
''' The top folders of the file: the bookmarks bar, other bookmarks and synced (mobile) bookmarks.
''' </summary>
Public Class ChromeRoots
    Public bookmark_bar As ChromeNode
    Public other As ChromeNode
    Public synced As ChromeNode
    <JsonExtensionData> Public ExtraData As IDictionary(Of String, JToken)
End Class

''' <summary>
''' A folder (type "folder", with children) or a bookmark (type "url", with url). Dates are
''' microseconds since 1601-01-01 as text.
''' </summary>
Public Class ChromeNode
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public children As List(Of ChromeNode)
    Public date_added As String
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public date_modified As String
    Public id As String
    Public name As String
    Public type As String
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public url As String
    <JsonExtensionData> Public ExtraData As IDictionary(Of String, JToken)
End Class
