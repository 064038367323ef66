''' <summary>
''' Customer names and addresses (customernameandaddress), filled into DGV1 by q.filldgv1_A.
''' </summary>
Public Class Form2A

    Private Sub Form2A_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Module3.q.filldgv1_A()
    End Sub
End Class
