Imports System.Windows.Forms
Imports WindowsApplication1
Imports Xunit

''' <summary>
''' The bank client's window, built as its Sub Main builds it, against the running bank service.
''' Needs an X display.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Expected reply for a transfer of 117, ending in a blank line; the tests put a "Besked #n"
    ''' header line in front of it to build the expected text.
    ''' </summary>
    Private Const Reply As String = "Der blev flyttet 117" & vbCrLf & vbCrLf

    <Fact>
    Public Sub SynchronousButtonAppendsTheNumberedReply()
        Using form As New Form1
            form.Show()
            CType(form.Controls("btnTransferMoneySynchronously"), Button).PerformClick()
            ' The assertion runs right after the click with no wait, so the synchronous button
            ' must have written its numbered reply before PerformClick returns.
            Assert.Equal("Besked #1" & vbCrLf & Reply, form.Controls("txtMessages").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AsynchronousButtonAppendsEachReplyUnderItsOwnNumber()
        Using form As New Form1
            form.Show()
            Dim button As Button = CType(form.Controls("btnTransferMoneyAsynchronously"), Button)
            Dim messages As Control = form.Controls("txtMessages")
            button.PerformClick()
            button.PerformClick()
            ' An empty box right after two clicks means the asynchronous button writes nothing
            ' while its click handler runs.
            Assert.Equal("", messages.Text)
            ' "Besked #1" and "Besked #2" have the same length, so this waits for exactly the
            ' length of two full numbered replies.
            WaitFor(Function() messages.Text.Length >= 2 * ("Besked #1" & vbCrLf & Reply).Length)
            ' Contains is used rather than Equal, so the test does not fix the order in which the
            ' two replies appear.
            Assert.Contains("Besked #1" & vbCrLf & Reply, messages.Text)
            Assert.Contains("Besked #2" & vbCrLf & Reply, messages.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BothButtonsShowTheErrorWhenTheServiceCannotBeReached()
        Using form As New Form1
            form.Show()
            ' Reads the form's private field ws by reflection and holds it as Object, so the next
            ' line sets Url through late binding.
            Dim ws As Object = GetType(Form1).GetField("ws", Reflection.BindingFlags.NonPublic _
                Or Reflection.BindingFlags.Instance).GetValue(form)
            ' Points the proxy at port 1 on localhost so that both calls fail instead of reaching
            ' the service.
            ws.Url = "http://localhost:1/BelraVan/AccountService.asmx"
            Dim messages As Control = form.Controls("txtMessages")
            CType(form.Controls("btnTransferMoneySynchronously"), Button).PerformClick()
            CType(form.Controls("btnTransferMoneyAsynchronously"), Button).PerformClick()
            WaitFor(Function() messages.Text.Contains("Besked #2"))
            ' Each message must be its header, one non-empty error line and a blank line, with
            ' nothing before or after them.
            Assert.Matches("^Besked #1\r\n.+\r\n\r\nBesked #2\r\n.+\r\n\r\n$", messages.Text)
            Assert.DoesNotContain("Der blev flyttet", messages.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Checks done every 50 ms and pumps window messages with DoEvents so replies meant for the
    ''' form can be handled. After 30 seconds it stops silently and leaves the failure to the
    ''' assertions that follow.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim timeout As Date = Now.AddSeconds(30)
        While Not done() AndAlso Now < timeout
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub
End Class
