Imports System.Threading
Imports System.Web.Services.Protocols
Imports WindowsApplication1.Valnedex.BelraVan
Imports Xunit

''' <summary>
''' BelraVan's AccountService at http://localhost/BelraVan/AccountService.asmx, called through
''' proxy library WindowsApplication1ValnedexBelra.
''' </summary>
Public Class AccountServiceTests

    ''' <summary>
    ''' Builds a transfer from account 17 to account 42 for the given amount, stamped with the
    ''' current time and message id 1.
    ''' </summary>
    Private Shared Function NewTransfer(ByVal amount As Decimal) As MoneyTransfer
        Dim transfer As New MoneyTransfer
        transfer.FromAccount = 17
        transfer.ToAccount = 42
        transfer.Amount = amount
        transfer.TimeStamp = Now
        transfer.MessageId = 1
        Return transfer
    End Function

    <Fact>
    Public Sub TransferMoneyAnswersWithTheAmount()
        Assert.Equal("Der blev flyttet 117", New AccountService().TransferMoney(NewTransfer(117)))
    End Sub

    <Fact>
    Public Sub BeginTransferMoneyHandsTheReplyAndStateToTheCallback()
        Dim ws As New AccountService
        Dim done As New ManualResetEvent(False)
        Dim reply As String = Nothing
        Dim state As Object = Nothing
        ' The callback stores AsyncState and the reply from EndTransferMoney, then sets done so
        ' the test can go on. The trailing 7 is the state object that comes back in ar.AsyncState.
        ws.BeginTransferMoney(NewTransfer(2500), Sub(ar)
                                                     state = ar.AsyncState
                                                     reply = ws.EndTransferMoney(ar)
                                                     done.Set()
                                                 End Sub, 7)
        ' Waits at most 30 seconds; False means the callback never signalled.
        Assert.True(done.WaitOne(30000))
        Assert.Equal("Der blev flyttet 2500", reply)
        Assert.Equal(7, state)
    End Sub

    <Fact>
    Public Sub NoTransferEndsInASoapFault()
        Dim ws As New AccountService
        ' A Nothing transfer must end in a SoapException on both the synchronous and the
        ' asynchronous path.
        Assert.Throws(Of SoapException)(Function() ws.TransferMoney(Nothing))
        Dim ar As IAsyncResult = ws.BeginTransferMoney(Nothing, Nothing, Nothing)
        ' With no callback given, the fault comes to light at EndTransferMoney, not at
        ' BeginTransferMoney.
        Assert.Throws(Of SoapException)(Function() ws.EndTransferMoney(ar))
    End Sub
End Class
