''' <summary>
''' Shows the commission chart that NewSinglePlan and Mainpr write into Label1 before Show.
''' </summary>
Public Class commission

    Private Sub commission_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AutoScroll = True
    End Sub
End Class
