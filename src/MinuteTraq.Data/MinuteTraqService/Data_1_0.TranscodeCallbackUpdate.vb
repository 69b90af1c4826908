' Calls the remote TranscodeCallbackUpdate SOAP operation synchronously, sending a DB_1_0 dataset
' and returning the DB_1_0 the service sends back. The SoapHttpClientProtocol base handles
' transport and XML serialization.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TranscodeCallbackUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TranscodeCallbackUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Invoke serializes the argument array in order as the wrapped request elements and
            ' blocks until the response arrives. A SOAP fault raises an exception here.
            Dim results() As Object = Me.Invoke("TranscodeCallbackUpdate", New Object() {ds})
            ' The operation's return value is the first element of the results array. A null reply
            ' passes through as Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
    End Class
End Namespace
