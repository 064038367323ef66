''' <summary>
''' Settings / Bonus Rate: the bonus rates of the current plans by term band (NewBonusRate). The
''' table is seeded with the 22 default rates on first use; the New Rate column is editable and
''' Save writes it back.
''' </summary>
Public Class CBonusRate

    Private Sub CBonusRate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common.InsertBonusRate()
        Common.loadBonus(DataGridView1)
        For c As Integer = 0 To 4
            DataGridView1.Columns(c).ReadOnly = True
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        For r As Integer = 0 To DataGridView1.Rows.Count - 1
            Common.UpdateBonus(Common.Null(DataGridView1(0, r).Value), Common.Null(DataGridView1(5, r).Value))
        Next
        MsgBox("Bonus Rates Saved.", MsgBoxStyle.Information, m.strCompany)
    End Sub
End Class
