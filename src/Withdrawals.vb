''' <summary>
''' Handles its own Load event with an empty handler, so loading runs no extra steps here.
''' </summary>
Public Class Withdrawals

    Private Sub Withdrawals_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
