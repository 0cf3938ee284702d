Imports System.ComponentModel
Imports System.Threading
Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' SOAP client of the Community web service (document/literal, namespace http://tempuri.org/),
''' at the address the setting Peek_A_Boo_WSCommunity_Community names. The code given to the
''' constructor is the caller's registration or account code; the service methods take all they
''' need as arguments.
''' </summary>
<WebServiceBinding(Name:="CommunitySoap", [Namespace]:=WSCommunityProxy.Ns)>
Public Class WSCommunityProxy
    Inherits SoapHttpClientProtocol

    Friend Const Ns As String = "http://tempuri.org/"

    Public Event LibrarySearchCompleted As EventHandler(Of WSCommunity.LibrarySearchCompletedEventArgs)
    Public Event AccountRemoveOldCompleted As EventHandler(Of WSCommunity.AccountRemoveOldCompletedEventArgs)
    Public Event RequestPasswordCompleted As EventHandler(Of WSCommunity.RequestPasswordCompletedEventArgs)
    Public Event CommunityStatisticsCompleted As EventHandler(Of WSCommunity.CommunityStatisticsCompletedEventArgs)
    Public Event AccountSummaryListCompleted As EventHandler(Of WSCommunity.AccountSummaryListCompletedEventArgs)

    Public Sub New(ByVal code As String)
        Me.Url = My.Settings.Peek_A_Boo_WSCommunity_Community
    End Sub

    ''' <summary>
    ''' Runs the call on the thread pool and hands its results to done on the caller's thread.
    ''' </summary>
    Private Sub InvokeLater(ByVal method As String, ByVal args As Object(), ByVal done As Action(Of InvokeCompletedEventArgs))
        InvokeAsync(method, args, Sub(state) done(DirectCast(state, InvokeCompletedEventArgs)), Nothing)
    End Sub

    <SoapDocumentMethod(Ns & "LibrarySearch", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function LibrarySearch(ByVal searchText As String, ByVal filter As String, ByVal maxResults As Integer) As DataSet
        Return DirectCast(Invoke("LibrarySearch", New Object() {searchText, filter, maxResults})(0), DataSet)
    End Function

    Public Sub LibrarySearchAsync(ByVal searchText As String, ByVal filter As String, ByVal maxResults As Integer)
        InvokeLater("LibrarySearch", New Object() {searchText, filter, maxResults}, Sub(r) RaiseEvent LibrarySearchCompleted(Me, New WSCommunity.LibrarySearchCompletedEventArgs(r.Results, r.Error, r.Cancelled, r.UserState)))
    End Sub

    <SoapDocumentMethod(Ns & "CountryList", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function CountryList(ByVal countryId As Integer, ByVal groupId As Integer) As DataSet
        Return DirectCast(Invoke("CountryList", New Object() {countryId, groupId})(0), DataSet)
    End Function

    <SoapDocumentMethod(Ns & "AccountAddFavortie", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function AccountAddFavortie(ByVal computerName As String, ByVal fileName As String, ByVal favorite As String, ByVal accountId As Integer, ByVal lastUpdate As Date) As Integer
        Return CInt(Invoke("AccountAddFavortie", New Object() {computerName, fileName, favorite, accountId, lastUpdate})(0))
    End Function

    <SoapDocumentMethod(Ns & "AccountRemoveOld", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function AccountRemoveOld(ByVal accountId As Integer, ByVal computerName As String, ByVal lastUpdate As Date) As Integer
        Return CInt(Invoke("AccountRemoveOld", New Object() {accountId, computerName, lastUpdate})(0))
    End Function

    Public Sub AccountRemoveOldAsync(ByVal accountId As Integer, ByVal computerName As String, ByVal lastUpdate As Date)
        InvokeLater("AccountRemoveOld", New Object() {accountId, computerName, lastUpdate}, Sub(r) RaiseEvent AccountRemoveOldCompleted(Me, New WSCommunity.AccountRemoveOldCompletedEventArgs(r.Results, r.Error, r.Cancelled, r.UserState)))
    End Sub

    <SoapDocumentMethod(Ns & "AccountAddSummary", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function AccountAddSummary(ByVal accountId As Integer, ByVal computerName As String, ByVal summary As String, ByVal count As Integer, ByVal lastUpdate As Date) As Boolean
        Return CBool(Invoke("AccountAddSummary", New Object() {accountId, computerName, summary, count, lastUpdate})(0))
    End Function

    <SoapDocumentMethod(Ns & "AccountRemoveAll", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function AccountRemoveAll(ByVal accountId As Integer, ByVal computerName As String) As Integer
        Return CInt(Invoke("AccountRemoveAll", New Object() {accountId, computerName})(0))
    End Function

    <SoapDocumentMethod(Ns & "AccountSummaryList", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function AccountSummaryList(ByVal accountId As Integer, ByVal filter As String) As DataSet
        Return DirectCast(Invoke("AccountSummaryList", New Object() {accountId, filter})(0), DataSet)
    End Function

    Public Sub AccountSummaryListAsync(ByVal accountId As Integer, ByVal filter As String)
        InvokeLater("AccountSummaryList", New Object() {accountId, filter}, Sub(r) RaiseEvent AccountSummaryListCompleted(Me, New WSCommunity.AccountSummaryListCompletedEventArgs(r.Results, r.Error, r.Cancelled, r.UserState)))
    End Sub

    <SoapDocumentMethod(Ns & "RequestPassword", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function RequestPassword(ByVal email As String) As Boolean
        Return CBool(Invoke("RequestPassword", New Object() {email})(0))
    End Function

    Public Sub RequestPasswordAsync(ByVal email As String)
        InvokeLater("RequestPassword", New Object() {email}, Sub(r) RaiseEvent RequestPasswordCompleted(Me, New WSCommunity.RequestPasswordCompletedEventArgs(r.Results, r.Error, r.Cancelled, r.UserState)))
    End Sub

    ''' <summary>
    ''' Answers "OK:" and the user id for a known user, or the reason the logon failed.
    ''' </summary>
    <SoapDocumentMethod(Ns & "CommunityValidUser", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function CommunityValidUser(ByVal userName As String, ByVal email As String, ByVal password As String) As String
        Return CStr(Invoke("CommunityValidUser", New Object() {userName, email, password})(0))
    End Function

    ''' <summary>
    ''' Answers "OK:" and the new user id, or a text starting with "ERR".
    ''' </summary>
    <SoapDocumentMethod(Ns & "CommunityCreateUser", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function CommunityCreateUser(ByVal userName As String, ByVal email As String, ByVal password As String) As String
        Return CStr(Invoke("CommunityCreateUser", New Object() {userName, email, password})(0))
    End Function

    <SoapDocumentMethod(Ns & "CommunityAddFavortie", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Sub CommunityAddFavortie(ByVal favorite As WSCommunity.CommunityFavorite, ByRef result As Integer)
        result = CInt(Invoke("CommunityAddFavortie", New Object() {favorite, result})(0))
    End Sub

    ''' <summary>
    ''' The conditions of membership, as Base64 text of an RTF document.
    ''' </summary>
    <SoapDocumentMethod(Ns & "CommunityConditions", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function CommunityConditions() As String
        Return CStr(Invoke("CommunityConditions", New Object() {})(0))
    End Function

    <SoapDocumentMethod(Ns & "CommunityStatistics", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Sub CommunityStatistics(ByRef totalMembers As Integer, ByRef totalSites As Integer, ByRef totalFavorites As Integer, ByRef totalGroups As Integer)
        Dim r As Object() = Invoke("CommunityStatistics", New Object() {totalMembers, totalSites, totalFavorites, totalGroups})
        totalMembers = CInt(r(0)) : totalSites = CInt(r(1)) : totalFavorites = CInt(r(2)) : totalGroups = CInt(r(3))
    End Sub

    Public Sub CommunityStatisticsAsync(ByVal totalMembers As Integer, ByVal totalSites As Integer, ByVal totalFavorites As Integer, ByVal totalGroups As Integer)
        InvokeLater("CommunityStatistics", New Object() {totalMembers, totalSites, totalFavorites, totalGroups}, Sub(r) RaiseEvent CommunityStatisticsCompleted(Me, New WSCommunity.CommunityStatisticsCompletedEventArgs(r.Results, r.Error, r.Cancelled, r.UserState)))
    End Sub

End Class

Namespace WSCommunity

    ''' <summary>
    ''' One favorite sent to the community.
    ''' </summary>
    <Serializable(), Xml.Serialization.XmlType([Namespace]:=WSCommunityProxy.Ns)>
    Public Class CommunityFavorite
        Public Name As String
        Public Url As String
        Public SiteUrl As String
    End Class

    Public Class LibrarySearchCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property
    End Class

    Public Class RequestPasswordCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The counts CommunityStatistics gives back through its ByRef arguments, in their order.
    ''' </summary>
    Public Class CommunityStatisticsCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property TotalMembers() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Integer)
            End Get
        End Property

        Public ReadOnly Property TotalSites() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), Integer)
            End Get
        End Property

        Public ReadOnly Property TotalFavorites() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(2), Integer)
            End Get
        End Property
    End Class

End Namespace
