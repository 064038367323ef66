' Builds the plan-850 presentation once txtMP has text: it clears the grids, refills two through
' AllCal.GSF_ENDOW850, adds a plan row and a total row, then shows GeneratePresentation850.
Partial Public Class P850
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txtMP.Text = "" Then
            massege("Please Calculate First....")
            Exit Sub
        End If


        ' Clearing first stops repeated clicks from adding duplicate rows.
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView1Pen.Rows.Clear()
        DataGridView2.Rows.Clear()
        DGVPEN.Rows.Clear()

        AllCal.GSF_ENDOW850(DataGridView1, DataGridView1Pen)

        DVPlan.Rows.Add("850", txtAge.Text, "0", "1", DOC.Text, "0", txtSA.Text, xSA, "0", "Yes", "", "All", "0", "Yes", "0", "0", "0", "0", xSA, "0", "0", "0", txttitle.Text, txtNane.Text, "0", "0", "0", "0", "0", "Yes")
        ' The total only repeats txtSA and xSA because there is just one plan row.
        DVPlan.Rows.Add("Total", "", "", "", "", "", txtSA.Text, "", "", "", "", "", "", "", "", "", "", "", xSA, "", "", "", "", "", "", "", "", "", "", "")

        GeneratePresentation850.Show()

    End Sub

End Class
