''' <summary>
''' Subscribes to its own Load event, but the handler runs no code on load.
''' </summary>
Public Class DataGrid

    Private Sub DataGrid_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
