''' <summary>
''' Handles the base Load event with an empty body, so loading runs nothing here.
''' </summary>
Public Class IncludeTermPlanMultiPlus

    Private Sub IncludeTermPlanMultiPlus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
