' Lists the kinds of bookmark source, five of them browsers, each valued from 0 upward in declared
' order.
Namespace BLL
Public Enum TypeOfBookmark

    IE
    FireFox
    Chrome
    Safari
    Opera
    TopWebSite
    Library
    RemoteComputer
End Enum
End Namespace
