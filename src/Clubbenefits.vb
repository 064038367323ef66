''' <summary>
''' Master Listings / Club Benefits: opens the benefit table of each club.
''' </summary>
Public Class Clubbenefits

    Private Sub btnCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCM.Click
        CLUB_CM.Show()
    End Sub

    Private Sub btnZM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZM.Click
        CLUB_ZM.Show()
    End Sub

    Private Sub btnDM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDM.Click
        CLUB_DM.Show()
    End Sub

    Private Sub btnBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBM.Click
        CLUM_BM.Show()
    End Sub
End Class
