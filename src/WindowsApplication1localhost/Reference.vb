' Client-side SOAP proxy that sends a MoneyTransfer record to a remote web service operation and
' returns its string reply. Service1 gets its HTTP and SOAP handling from SoapHttpClientProtocol.
' Calls run either synchronously or as a Begin call whose IAsyncResult is later passed to the
' matching End call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/LantaToen/Service1"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class Service1
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Sub New()
        MyBase.New
        ' Default endpoint; callers may reassign Url before calling.
        Me.Url = "http://localhost/LantaToen/Service1.asmx"
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LantaToen/Service1/TransferMoney", RequestNamespace:="http://tempuri.org/LantaToen/Service1", ResponseNamespace:="http://tempuri.org/LantaToen/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function TransferMoney(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/XMLSchema1.xsd")> ByVal transfer As MoneyTransfer) As String
        ' Blocks until the response arrives; a SOAP fault is raised here as an exception.
        Dim results() As Object = Me.Invoke("TransferMoney", New Object() {transfer})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginTransferMoney(ByVal transfer As MoneyTransfer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("TransferMoney", New Object() {transfer}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits if the call hasn't finished; asyncResult must come from BeginTransferMoney on this
    ''' proxy.
    ''' </summary>
    Public Function EndTransferMoney(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
End Class

''' <summary>
''' Public fields serialize as XML elements in declaration order.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/XMLSchema1.xsd")>  _
Public Class MoneyTransfer
    
    Public FromAccount As Integer
    
    Public ToAccount As Integer
    
    Public Amount As Decimal
    
    Public TimeStamp As Date
    
    Public MessageId As Integer
End Class
