''' <summary>
''' On load, this form copies the plan rows and the yearly schedule from
''' GeneratePresentationSinglePlan's grids into its own DVPlan and DataGridView1. FillGrid then
''' rebuilds the displayed grid D1 from that copy and fills the plan text boxes from DVPlan row 0.
''' The year list runs from 1 to the number in DVPlan column 2. btnShow restores D1 and reworks it
''' from the chosen year onward. It spreads the accident sum assured over column 9 and writes a
''' total, so Load must run before either button.
''' </summary>
Public Class WhatHappensifAD75
    Dim YR, DR, CmbCTR As Integer

    Private Sub WhatHappensifAD75_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    
        Me.Top = 15
        Me.Left = 15

        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()

        With GeneratePresentationSinglePlan.DataGridView1
            ' The loop stops at Count - 2, so the source grid's last row is not copied.
            For I As Integer = 0 To .Rows.Count - 2
                DataGridView1.Rows.Add(.Item(0, I).Value, .Item(1, I).Value, .Item(2, I).Value, .Item(3, I).Value, .Item(4, I).Value, .Item(5, I).Value, .Item(6, I).Value, .Item(7, I).Value, .Item(8, I).Value, .Item(9, I).Value)
            Next
        End With
        With GeneratePresentationSinglePlan.DVPlan
            For I As Integer = 0 To .Rows.Count - 1

                DVPlan.Rows.Add(.Item(0, I).Value, .Item(1, I).Value, .Item(2, I).Value, .Item(3, I).Value, .Item(4, I).Value, .Item(5, I).Value, .Item(6, I).Value, .Item(7, I).Value, .Item(8, I).Value, .Item(9, I).Value, .Item(10, I).Value, .Item(11, I).Value, .Item(12, I).Value, .Item(13, I).Value, .Item(14, I).Value, .Item(15, I).Value, .Item(16, I).Value, .Item(17, I).Value, .Item(18, I).Value, .Item(19, I).Value, .Item(20, I).Value, .Item(21, I).Value, .Item(22, I).Value, .Item(23, I).Value, .Item(24, I).Value, .Item(25, I).Value, .Item(26, I).Value, .Item(27, I).Value)
            Next
        End With
       
        cmbWIF.Items.Clear()
        cmbWIF.Items.Add("Policy Benefits, in case of Total & Permanent Disability by Accident in Policy Year ")
        cmbWIF.SelectedIndex = 0
        Call FillGrid()

        cmbYears.Items.Clear()
        ' DVPlan row 0 must exist here. Val gives 0 for non-numeric text, which leaves cmbYears
        ' empty.
        Dim strYear As String = DVPlan.Item(2, 0).Value.ToString
        Dim intYear As Integer
        intYear = Val(strYear)
        CmbCTR = 1
        While CmbCTR <= intYear
            cmbYears.Items.Add(CmbCTR)
            CmbCTR = CmbCTR + 1
        End While
        btnRestore.Visible = True
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Call FillGrid()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' D1 is rebuilt first so that repeated clicks start from the same values instead of adding
        ' to column 9 again.
        btnRestore_Click(sender, e)
        Dim iYear As Integer
        If cmbYears.Text <> "" Then
            Dim intYr As Integer = Val(cmbYears.Text)
            ' For year 5, rows at index 5 through RowCount - 3 take column 2's value in column 3
            ' and have columns 4–6 blanked.
            For I As Integer = intYr To D1.RowCount - 3
                D1.Item(3, I).Value = D1.Item(2, I).Value
                D1.Item(4, I).Value = ""
                D1.Item(5, I).Value = ""
                D1.Item(6, I).Value = ""

            Next
            iYear = Val(cmbYears.Text) - 1
            ' Example: txtAccSA 100000 gives 10000, added to column 9 of at most ten rows starting
            ' at the same index used above. If only four rows fit before RowCount - 3, Sar1 is
            ' 40000.
            Dim Sar As Double = Val(txtAccSA.Text) * 0.1
            Dim ii As Integer = iYear + 1
            Dim i1 As Integer = 0
            Dim Sar1 As Double = 0
            For i As Integer = ii To D1.RowCount - 4
                i1 = i1 + 1
                If i1 < 11 Then
                    Sar1 = Sar1 + Sar
                    D1.Item(9, i).Value = Sar + Val(D1.Item(9, i).Value)
                End If
            Next
            ' The remainder is added to the row at RowCount - 3. In the four-row case that is
            ' 60000, so column 9 gains the whole txtAccSA amount.
            Dim Sar2 As Double = Val(txtAccSA.Text) - Sar1
            D1.Item(9, D1.RowCount - 3).Value = Val(D1.Item(9, D1.RowCount - 3).Value) + Sar2
            Dim Sar3 As Double = 0
            ' The sum covers every row up to RowCount - 3, so values already in column 9 are
            ' included in the total.
            For i As Integer = 0 To D1.RowCount - 3
                Sar3 = Sar3 + Val(D1.Item(9, i).Value)
            Next
            D1.Item(9, D1.RowCount - 2).Value = Format(Sar3, "##,##,##,###")
            D1.Item(8, D1.RowCount - 2).Value = "Total"
        Else
            MsgBox("Please Select Years..........", MsgBoxStyle.Information, m.strCompany)
            cmbYears.Focus()
        End If
    End Sub

    Private Sub FillGrid()
        Dim strPlanCode, strTerm, strPpt, strSA, strASA, strWIF As String
        ' Every call discards D1's rows, including any changes btnShow made.
        D1.Rows.Clear()
        With Me.DataGridView1
            For I As Integer = 0 To .Rows.Count - 1
                D1.Rows.Add(.Item(0, I).Value, .Item(1, I).Value, .Item(2, I).Value, .Item(3, I).Value, .Item(4, I).Value, .Item(5, I).Value, .Item(6, I).Value, .Item(7, I).Value, .Item(8, I).Value, .Item(9, I).Value)
            Next
        End With

        ' An empty row is appended after the copied schedule rows.
        D1.Rows.Add()
        strPlanCode = DVPlan.Item(0, 0).Value.ToString
        strWIF = DVPlan.Item(2, 0).Value.ToString
        strPpt = DVPlan.Item(3, 0).Value.ToString
        strSA = DVPlan.Item(6, 0).Value.ToString
        strASA = DVPlan.Item(8, 0).Value.ToString
        strTerm = DVPlan.Item(11, 0).Value.ToString

        txtPlanCode.Text = strPlanCode
        txtPolterm.Text = strWIF
        txtPPT.Text = strPpt
        txtSA.Text = strSA
        txtAccSA.Text = strASA

    End Sub

End Class
