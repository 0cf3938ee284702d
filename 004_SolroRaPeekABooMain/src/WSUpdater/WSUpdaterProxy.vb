Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' SOAP client of the Updater web service (document/literal, namespace http://tempuri.org/), at
''' the address the setting Peek_A_Boo_WSUpdater_Updater names.
''' </summary>
<WebServiceBinding(Name:="UpdaterSoap", [Namespace]:=WSUpdaterProxy.Ns)>
Public Class WSUpdaterProxy
    Inherits SoapHttpClientProtocol

    Friend Const Ns As String = "http://tempuri.org/"

    Public Sub New(ByVal code As String)
        Me.Url = My.Settings.Peek_A_Boo_WSUpdater_Updater
    End Sub

    ''' <summary>
    ''' Answers the newest version number, or a text holding "&lt;Error&gt;", and gives back where
    ''' the new version is downloaded from and the installer's path.
    ''' </summary>
    <SoapDocumentMethod(Ns & "GetVersion", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function GetVersion(ByRef downloadUrl As String, ByRef installerPath As String) As String
        Dim r As Object() = Invoke("GetVersion", New Object() {downloadUrl, installerPath})
        downloadUrl = CStr(r(1))
        installerPath = CStr(r(2))
        Return CStr(r(0))
    End Function

End Class
