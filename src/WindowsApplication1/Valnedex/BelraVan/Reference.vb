' Acts as a SOAP client that sends a MoneyTransfer to an account web service and returns the
' service's string reply. AccountService inherits SoapHttpClientProtocol. TransferMoney makes the
' call and blocks until the reply arrives. BeginTransferMoney starts the same call, and
' EndTransferMoney must then be given its IAsyncResult to get the reply. MoneyTransfer's public
' fields are serialized as XML elements in the schema namespace.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace Valnedex.BelraVan
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="AccountServiceSoap", [Namespace]:="http://tempuri.org/LantaToen/AccountService"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AccountService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' The endpoint is fixed here, but callers can reassign Url before a call to reach
            ' another server.
            Me.Url = "http://localhost/BelraVan/AccountService.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LantaToen/AccountService/TransferMoney", RequestNamespace:="http://tempuri.org/LantaToen/AccountService", ResponseNamespace:="http://tempuri.org/LantaToen/AccountService", Use:= _
            System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransferMoney(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/MoneyTransferSchema.xsd")> ByVal transfer As MoneyTransfer) As String
            ' Invoke finds the operation through the SoapDocumentMethod attribute on
            ' TransferMoney, and the first element of the result array holds the reply string.
            Dim results() As Object = Me.Invoke("TransferMoney", New Object() {transfer})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTransferMoney(ByVal transfer As MoneyTransfer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is returned unchanged in IAsyncResult.AsyncState, which lets a callback
            ' match each reply to its request.
            Return Me.BeginInvoke("TransferMoney", New Object() {transfer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTransferMoney(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any SOAP fault or network error from the call, so failures
            ' surface here rather than in BeginTransferMoney.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/MoneyTransferSchema.xsd")>  _
    Public Class MoneyTransfer
        
        '''<remarks/>
        Public FromAccount As Integer
        
        '''<remarks/>
        Public ToAccount As Integer
        
        '''<remarks/>
        Public Amount As Decimal
        
        '''<remarks/>
        Public TimeStamp As Date
        
        '''<remarks/>
        Public MessageId As Integer
    End Class
    
End Namespace
