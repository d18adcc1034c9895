' SOAP client proxy for a remote account service. AccountService sends one MoneyTransfer to the
' TransferMoney operation and returns the string reply, either synchronously or through a
' Begin/End asynchronous pair that name the same operation. MoneyTransfer's public fields are
' serialized as XML elements in its schema namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.Web.Services.WebServiceBindingAttribute(Name:="AccountServiceSoap", [Namespace]:="http://tempuri.org/LantaToen/AccountService"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class AccountService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Sub New()
        MyBase.New
        ' The constructor sets a default endpoint. Callers can assign Url before invoking to
        ' target another server.
        Me.Url = "http://localhost/BelraVan/AccountService.asmx"
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LantaToen/AccountService/TransferMoney", RequestNamespace:="http://tempuri.org/LantaToen/AccountService", ResponseNamespace:="http://tempuri.org/LantaToen/AccountService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function TransferMoney(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/MoneyTransferSchema.xsd")> ByVal transfer As MoneyTransfer) As String
        ' Invoke serializes the argument array in order and returns the response parts. The first
        ' element holds the reply string.
        Dim results() As Object = Me.Invoke("TransferMoney", New Object() {transfer})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginTransferMoney(ByVal transfer As MoneyTransfer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The returned IAsyncResult must later be passed to EndTransferMoney to obtain the reply.
        Return Me.BeginInvoke("TransferMoney", New Object() {transfer}, callback, asyncState)
    End Function
    
    Public Function EndTransferMoney(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits for completion, and a SOAP fault from the server surfaces here as an
        ' exception.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
End Class

<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MoneyTransferSchema.xsd")>  _
Public Class MoneyTransfer
    Inherits System.Object
    
    Public FromAccount As Integer
    
    Public ToAccount As Integer
    
    Public Amount As Decimal
    
    Public TimeStamp As Date
    
    Public MessageId As Integer
End Class
