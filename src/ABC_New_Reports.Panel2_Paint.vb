' Part of the form that routes each repaint of Panel2 to Panel2_Paint.
Partial Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    Private Sub Panel2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
End Class
