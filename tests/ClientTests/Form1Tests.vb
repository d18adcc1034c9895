Imports System.Windows.Forms
Imports WindowsApplication1
Imports Xunit

''' <summary>
''' The bank client's window, built as its Sub Main builds it, against the running bank service.
''' Needs an X display.
''' </summary>
Public Class Form1Tests

    Private Const Reply As String = "Der blev flyttet 117" & vbCrLf & vbCrLf

    <Fact>
    Public Sub SynchronousButtonAppendsTheNumberedReply()
        Using form As New Form1
            form.Show()
            CType(form.Controls("btnTransferMoneySynchronously"), Button).PerformClick()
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
            Assert.Equal("", messages.Text)
            Dim timeout As Date = Now.AddSeconds(30)
            While messages.Text.Length < 2 * ("Besked #1" & vbCrLf & Reply).Length AndAlso Now < timeout
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.Contains("Besked #1" & vbCrLf & Reply, messages.Text)
            Assert.Contains("Besked #2" & vbCrLf & Reply, messages.Text)
        End Using
    End Sub
End Class
