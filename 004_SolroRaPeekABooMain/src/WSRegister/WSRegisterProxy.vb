Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' SOAP client of the Register web service (document/literal, namespace http://tempuri.org/), at
''' the address the setting Peek_A_Boo_WSRegister_Register names.
''' </summary>
<WebServiceBinding(Name:="RegisterSoap", [Namespace]:=WSRegisterProxy.Ns)>
Public Class WSRegisterProxy
    Inherits SoapHttpClientProtocol

    Friend Const Ns As String = "http://tempuri.org/"

    Public Sub New(ByVal code As String)
        Me.Url = My.Settings.Peek_A_Boo_WSRegister_Register
    End Sub

    ''' <summary>
    ''' Answers the new user id (above 0), or 0 or a negative error number.
    ''' </summary>
    <SoapDocumentMethod(Ns & "RegisterUser", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function RegisterUser(ByVal firstName As String, ByVal lastName As String, ByVal email As String, ByVal birthYear As Integer, ByVal city As String, ByVal country As String, ByVal serialNumber As String) As Integer
        Return CInt(Invoke("RegisterUser", New Object() {firstName, lastName, email, birthYear, city, country, serialNumber})(0))
    End Function

End Class
