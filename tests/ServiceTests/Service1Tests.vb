Imports WindowsApplication1.localhost
Imports Xunit

''' <summary>
''' Proxy library WindowsApplication1localhost against the stand-in Service1 at
''' http://localhost/LantaToen/Service1.asmx.
''' </summary>
Public Class Service1Tests

    <Fact>
    Public Sub TransferMoneyAnswersWithTheAmountSynchronouslyAndAsynchronously()
        Dim ws As New Service1
        Dim transfer As New MoneyTransfer
        transfer.FromAccount = 17
        transfer.ToAccount = 42
        transfer.Amount = 2.5D
        transfer.TimeStamp = Now
        ' The expected "2.5" means the reply writes the decimal amount with a period as its
        ' separator.
        Assert.Equal("Der blev flyttet 2.5", ws.TransferMoney(transfer))
        transfer.Amount = 117
        ' No callback is passed, so EndTransferMoney waits for the reply itself; the 7 given as
        ' state comes back as AsyncState.
        Dim ar As IAsyncResult = ws.BeginTransferMoney(transfer, Nothing, 7)
        Assert.Equal("Der blev flyttet 117", ws.EndTransferMoney(ar))
        Assert.Equal(7, ar.AsyncState)
    End Sub
End Class
