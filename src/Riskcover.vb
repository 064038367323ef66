''' <summary>
''' Fills this form's DataGridView1 with a risk cover chart when the form loads, using the first row
''' of the plan grid on GeneratePresentationSinglePlan. The row's cell values are read into locals.
''' The value in column 0 then picks which AllCal routine receives them, together with the target
''' grid. Codes 816 and 189 show an error box instead.
''' </summary>
Public Class Riskcover
    Private Sub Riskcover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim dv As DataGridView
        ' The plan grid must already hold at least one row, because row 0 is the only row read.
        dv = GeneratePresentationSinglePlan.DVPlan

        Dim nstrAge, nstrPT, strPPT, nstrPPT, nstrSA As String
        Dim nstrModeOfOper As String
        Dim nstrSA_Amt As Double
        Dim nFTPT As Double
        Dim nstrPolTerm As String

        ' Each ToString call throws if its cell is empty, so columns 0 to 4, 6, 8, 11 and 12 must
        ' all be filled.
        nstrPT = dv.Item(6, 0).Value.ToString
        nstrPolTerm = dv.Item(1, 0).Value.ToString
        nstrSA = dv.Item(11, 0).Value.ToString
        ' Both Double targets are converted from text implicitly, so a non-numeric cell in column
        ' 8 or 12 raises a cast error before any chart is drawn.
        nstrSA_Amt = dv.Item(8, 0).Value.ToString
        nFTPT = dv.Item(12, 0).Value.ToString
        nstrPPT = dv.Item(2, 0).Value.ToString
        nstrAge = dv.Item(0, 0).Value.ToString
        strPPT = dv.Item(3, 0).Value.ToString
        nstrModeOfOper = dv.Item(4, 0).Value.ToString

        ' The checks are separate Ifs on distinct codes, so at most one fires. A code not listed
        ' leaves DataGridView1 empty and shows no message. The constant arguments are identical in
        ' every call, so only the grid values differ.
        If dv.Item(0, 0).Value = ("814") Then
            AllCal.RISK_ENDOW814(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("815") Then
            AllCal.RISK_ENDOW815(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("816") Then
            MsgBox("Risk Cover Chart Not Available", MsgBoxStyle.Critical, Module3.q.strCompany)
        End If
        If dv.Item(0, 0).Value = ("817") Then
            AllCal.RISK_ENDOW817(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("818") Then
            AllCal.RISK_ENDOW818(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("820") Then
            AllCal.RISK_ENDOW820(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("821") Then
            AllCal.RISK_ENDOW821(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("822") Then
            AllCal.RISK_ENDOW822(nstrAge, nstrPolTerm, nstrPPT, strPPT, nstrModeOfOper, 1, nstrPT, 5000, nstrSA_Amt, 50, 50, nFTPT, "Yes", "Yearly", DataGridView1)
        End If
        If dv.Item(0, 0).Value = ("189") Then
            MsgBox("Risk Cover Chart Not Available", MsgBoxStyle.Critical, Module3.q.strCompany)
        End If

    End Sub

End Class
