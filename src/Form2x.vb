''' <summary>
''' Customer names and addresses (customernameandaddress), filled into DGV1 by m.filldgv1.
''' </summary>
Public Class Form2x

    Private Sub Form2x_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m.filldgv1()
    End Sub
End Class
