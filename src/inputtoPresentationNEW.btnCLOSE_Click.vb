' Part of a Windows Forms form, handling the Click event of btnCLOSE.
Partial Public Class inputtoPresentationNEW
    Inherits System.Windows.Forms.Form

    Private Sub btnCLOSE_Click(sender As System.Object, e As System.EventArgs) Handles btnCLOSE.Click

    End Sub
End Class
