''' <summary>
''' A form that copies the plan grids from GeneratePresentationSinglePlan and shows the plan's
''' payout schedule in D1, then reworks it for an accident disability in a chosen policy year. On
''' load it copies both source grids, fills D1 and the plan text boxes through FillGrid, and lists
''' the years 1 to the policy term in cmbYears. Show always rebuilds D1 through FillGrid before
''' editing it, so the accident figures are never added twice. DVPlan row 0 supplies every plan
''' value used.
''' </summary>
Public Class WhatHappensifAD
    Dim YR As Integer
    Dim DR As Integer
    Dim CmbCTR As Integer


    Private Sub WhatHappensifAD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Top = 15
        Me.Left = 15
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()


        With GeneratePresentationSinglePlan.DataGridView1
            ' The loop stops at Count - 2, so the source grid's last row is not copied.
            For i = 0 To .Rows.Count - 2
                DataGridView1.Rows.Add(.Item(0, i).Value, .Item(1, i).Value, .Item(2, i).Value, .Item(3, i).Value, .Item(4, i).Value, _
                                        .Item(5, i).Value, .Item(6, i).Value, .Item(7, i).Value, .Item(8, i).Value, .Item(9, i).Value)
            Next
        End With

        With GeneratePresentationSinglePlan.DVPlan
            ' Every row of the plan grid is copied, all 28 columns.
            For i = 0 To .Rows.Count - 1
                DVPlan.Rows.Add(.Item(0, i).Value, .Item(1, i).Value, .Item(2, i).Value, .Item(3, i).Value, .Item(4, i).Value, .Item(5, i).Value, .Item(6, i).Value, _
                                        .Item(7, i).Value, .Item(8, i).Value, .Item(9, i).Value, .Item(10, i).Value, .Item(11, i).Value, .Item(12, i).Value, .Item(13, i).Value, _
                                        .Item(14, i).Value, .Item(15, i).Value, .Item(16, i).Value, .Item(17, i).Value, .Item(18, i).Value, .Item(19, i).Value, .Item(20, i).Value, _
                                        .Item(21, i).Value, .Item(22, i).Value, .Item(23, i).Value, .Item(24, i).Value, .Item(25, i).Value, .Item(26, i).Value, .Item(27, i).Value)
            Next
        End With

        cmbWIF.Items.Clear()
        cmbWIF.Items.Add("Policy Benefits, in case of Total & Permanent Disability by Accident in Policy Year ")

        cmbWIF.SelectedIndex = 0

        FillGrid()

        cmbYears.Items.Clear()

        Dim vS As String
        ' The policy term comes from DVPlan row 0, column 2. Val turns non-numeric text into 0,
        ' which leaves cmbYears empty.
        vS = DVPlan.Item(2, 0).Value.ToString
        Dim iM As Integer = Val(vS)

        CmbCTR = 1
        Do While CmbCTR <= iM
            cmbYears.Items.Add(CmbCTR)
            CmbCTR = CmbCTR + 1
        Loop

        btnRestore.Visible = True
    End Sub

    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        FillGrid()
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ' D1 is rebuilt first, so each Show starts from the original schedule.
        btnRestore_Click(sender, e)
        If cmbYears.Text <> "" Then
            Dim MR As Integer
            MR = Val(cmbYears.Text)

            Dim i As Integer = 0
            ' For rows from index MR through RowCount - 3, column 3 takes the value of column 2
            ' and columns 4 to 6 are blanked.
            For i = MR To D1.RowCount - 3
                D1.Item(3, i).Value = D1.Item(2, i).Value
                D1.Item(4, i).Value = ""
                D1.Item(5, i).Value = ""
                D1.Item(6, i).Value = ""
            Next
            Dim j As Integer
            j = Val(cmbYears.Text) - 1
            Dim k As Double
            ' k is 10% of the accident sum assured, for example 500000 gives 50000.
            k = Val(txtAccSA.Text) * 0.1

            Dim l As Integer
            l = j + 1
            Dim z As Integer
            z = 0
            Dim TOT As Double = 0
            ' z counts the rows visited, so only the first ten rows from index l get k added to
            ' column 9. For example, with year 3 these are rows 3 to 12.
            For i = l To D1.RowCount - 4
                z = z + 1
                If z < 11 Then
                    TOT = TOT + k
                    D1.Item(9, i).Value = k + Val(D1.Item(9, i).Value)
                End If
            Next


            Dim M As Double
            ' M is the part of the accident sum not yet paid out. With ten rows it is 0. With only
            ' four rows, 500000 - 200000 leaves 300000, which goes to row RowCount - 3.
            M = Val(txtAccSA.Text) - TOT
            D1.Item(9, D1.RowCount - 3).Value = Val(D1.Item(9, D1.RowCount - 3).Value) + M
            Dim TOT1 As Double = 0
            ' Column 9 of rows 0 to RowCount - 3 is summed, and the formatted total is written to
            ' row RowCount - 2.
            For i = 0 To D1.RowCount - 3
                TOT1 = TOT1 + Val(D1.Item(9, i).Value)
            Next
            D1.Item(9, D1.RowCount - 2).Value = Format(TOT1, "##,##,##,###")
            D1.Item(8, D1.RowCount - 2).Value = "Total"
        Else
            MsgBox("Please Select Years", MsgBoxStyle.Information, m.strCompany)
            cmbYears.Focus()
        End If
    End Sub

    Private Sub FillGrid()
        D1.Rows.Clear()
        With DataGridView1
            For i = 0 To .Rows.Count - 1
                D1.Rows.Add(.Item(0, i).Value, .Item(1, i).Value, .Item(2, i).Value, .Item(3, i).Value, .Item(4, i).Value, .Item(5, i).Value, .Item(6, i).Value, .Item(7, i).Value, .Item(8, i).Value, .Item(9, i).Value)
            Next
            ' An empty row is added after the copied rows.
            D1.Rows.Add()
            Dim PC As String = DVPlan.Item(0, 0).Value.ToString
            Dim pT As String = DVPlan.Item(2, 0).Value.ToString
            Dim PPT As String = DVPlan.Item(3, 0).Value.ToString
            Dim SAS As String = DVPlan.Item(6, 0).Value.ToString
            Dim ACCSA As String = DVPlan.Item(8, 0).Value.ToString
            Dim PT1 As String = DVPlan.Item(11, 0).Value.ToString


            txtPlanCode.Text = PC
            txtPolterm.Text = pT
            txtPPT.Text = PPT
            txtSA.Text = SAS
            txtAccSA.Text = ACCSA


        End With
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
