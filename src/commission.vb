''' <summary>
''' Shows the commission chart (HTML) that NewSinglePlan and Mainpr write into Label1 before Show, in WebBrowser1.
''' </summary>
Public Class commission

    Private Sub commission_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AutoScroll = True
    End Sub

    Private Sub Label1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        WebBrowser1.DocumentText = Label1.Text
    End Sub
End Class
