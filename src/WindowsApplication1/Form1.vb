Partial Public Class Form1

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Both buttons share one proxy and counter, so message numbers keep rising across both kinds
    ''' of send.
    ''' </summary>
    Dim ws As Valnedex.BelraVan.AccountService = New Valnedex.BelraVan.AccountService
    Dim counter As Integer = 0

    Private Sub btnTransferMoneySynchronously_Click(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) _
                                               Handles btnTransferMoneySynchronously.Click
        Cursor = Cursors.WaitCursor
        Dim transfer As New Valnedex.BelraVan.MoneyTransfer
        transfer.FromAccount = 17
        transfer.ToAccount = 42
        transfer.Amount = 117
        transfer.TimeStamp = Now
        counter += 1
        transfer.MessageId = counter 'vi bruger id til at identificere svarbeskeder

        ' Blocks the UI thread until the service answers. A failed transfer shows its error under
        ' its number instead of ending the program.
        Dim reply As String
        Try
            reply = ws.TransferMoney(transfer)
        Catch ex As Exception
            reply = ex.Message
        End Try
        txtMessages.Text &= "Besked #" & counter.ToString() & vbCrLf & _
            reply & vbCrLf & vbCrLf
        Cursor = Cursors.Default
    End Sub

    Private Sub btnTransferMoneyAsynchronously_Click(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) _
                                                Handles btnTransferMoneyAsynchronously.Click
        Cursor = Cursors.WaitCursor
        Dim transfer As New Valnedex.BelraVan.MoneyTransfer
        transfer.FromAccount = 17
        transfer.ToAccount = 42
        transfer.Amount = 117
        transfer.TimeStamp = Now
        counter += 1
        transfer.MessageId = counter 'vi bruger id til at identificere svarbeskeder
        ' The id is passed as the async state because counter may have moved on before the reply
        ' arrives.
        ws.BeginTransferMoney(transfer, _
                              AddressOf ResponseMessageReceived, _
                              transfer.MessageId) 'vi giver også id'en med her
        Cursor = Cursors.Default
    End Sub

    Sub ResponseMessageReceived(ByVal ar As IAsyncResult)
        ' The callback may run on a worker thread, and the text box may only be changed on the UI
        ' thread, so the call is repeated there.
        If Me.InvokeRequired Then
            Me.Invoke(New AsyncCallback(AddressOf ResponseMessageReceived), New Object() {ar})
            Return
        End If
        Cursor = Cursors.WaitCursor
        ' Replies can arrive in a different order than they were sent. A failed transfer shows its
        ' error under its number instead of ending the program.
        Dim reply As String
        Try
            reply = ws.EndTransferMoney(ar)
        Catch ex As Exception
            reply = ex.Message
        End Try
        txtMessages.Text &= "Besked #" & CType(ar.AsyncState, Integer).ToString _
            & vbCrLf & reply & vbCrLf & vbCrLf
        Cursor = Cursors.Default
    End Sub
End Class
