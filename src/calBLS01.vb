''' <summary>
''' Handles the btnCalculateSelect button's Click event, whose handler currently performs no action.
''' </summary>
Public Class calBLS01

    Private Sub btnCalculateSelect_Click(sender As Object, e As EventArgs) Handles btnCalculateSelect.Click

    End Sub

End Class
