' Loads the proposal records that match m.PSRNo1 and m.CSRNO into grid D1, one row per record, and
' keeps running totals in the form's text boxes. A single OleDb reader is walked once, and each
' record fills the plan, sums assured, mode, per-instalment premium and key columns. Two branches
' differ only in which waiver premium column is added: CIRPWB columns for most plans, chldPWB
' columns for the plan codes listed in the test. The sums assured, the annualised premium and the
' single premium are totalled as the rows are read. The reader, command and connection are
' released in Finally.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class inputtoPresentationNEW
    Inherits Form

    Private Sub ShowInGrid()
        ' Totals are reset to "0" so the Val-based accumulation below starts from zero, and a
        ' repeated call does not add onto the previous results.
        txtTSA_C.Text = "0"
        txtTSA_P.Text = "0"
        txtTSA_T.Text = "0"
        txtTACCSA_C.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTACCSA_T.Text = "0"
        txtTTRSA_C.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTTRSA_T.Text = "0"
        txtTCIRSA_C.Text = "0"
        txtTCIRSA_P.Text = "0"
        txtTCIRSA_T.Text = "0"
        txtTotalAP.Text = "0"
        txtTSinglePremium.Text = "0"
        ' Holds the annualised premium across records: each instalment is multiplied by the number
        ' of payments a year for its mode, and single premiums are excluded.
        Dim sum As Double = 0
        ' Shrinks the grid to two rows before refilling it from row 0; the loop then grows it one
        ' row per record.
        D1.RowCount = 2
        Dim i As Integer = 0
        Dim sql As String
        ' OleDb binds ? placeholders by position, not by name, so the parameters must be added in
        ' this order: psrno1, then csrno.
        sql = "select * from inputtopresentation where psrno1=? and  csrno=?"
        Dim cnn As New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(sql, cnn)
        ' Concatenating "" turns a Nothing key into an empty string before it is bound.
        cmd.Parameters.AddWithValue("@psrno1", m.PSRNo1 & "")
        cmd.Parameters.AddWithValue("@csrno", m.CSRNO)
        Dim rd As OleDbDataReader
        rd = cmd.ExecuteReader
        Try
        While rd.Read
            If rd.HasRows Then
                ' Plans with these codes go to the Else branch, which adds the chldPWB premium
                ' columns; all other plans add the CIRPWB columns. Both "41" and "041" are listed
                ' because the codes are compared as text.
                If Not (rd.Item("PlanCode") = "41" Or rd.Item("PlanCode") = "041" Or rd.Item("PlanCode") = "50" Or rd.Item("PlanCode") = "051" Or rd.Item("PlanCode") = "102" Or rd.Item("PlanCode") = "184" Or rd.Item("PlanCode") = "185" Or rd.Item("PlanCode") = "159") Then
                    D1.Item(0, i).Value = rd.Item("Plancode") & "-" & rd.Item("PolicyTerm") & "-" & rd.Item("PremiumTerm")
                    D1.Item(1, i).Value = rd.Item("basesumassured")
                    D1.Item(2, i).Value = rd.Item("AccSumAssured")
                    D1.Item(3, i).Value = rd.Item("TermSumAssured")
                    D1.Item(4, i).Value = rd.Item("CIRsumassured")
                    D1.Item(5, i).Value = rd.Item("premiummode")
                    ' S, Y, H and Q modes are matched by their first letter, and the monthly modes
                    ' only by the full strings "M-ECS" and "M-ORD". Any other mode leaves column 6
                    ' empty and adds nothing to sum.
                    If Mid(rd.Item("premiummode"), 1, 1) = "S" Then
                        ' A single premium is shown in the grid but kept out of sum. It is
                        ' totalled separately into txtTSinglePremium.
                        D1.Item(6, i).Value = rd.Item("BaseSinglePremium") + rd.Item("AccSinglePremium") + rd.Item("TrSinglePremium") + rd.Item("CIRSinglePremium")
                    ElseIf Mid(rd.Item("premiummode"), 1, 1) = "Y" Then
                        D1.Item(6, i).Value = rd.Item("BaseYlyPremium") + rd.Item("AccYlyPremium") + rd.Item("TrYlyPremium") + rd.Item("CIRylyPremium") + rd.Item("CIRPWBYlyPremium")
                        sum = sum + rd.Item("BaseYlyPremium") + rd.Item("AccYlyPremium") + rd.Item("TrYlyPremium") + rd.Item("CIRylyPremium") + rd.Item("cirPWBYlyPremium")
                    ElseIf Mid(rd.Item("premiummode"), 1, 1) = "H" Then
                        D1.Item(6, i).Value = (rd.Item("BaseHlyPremium") + rd.Item("AccHlyPremium") + rd.Item("TrHlyPremium") + rd.Item("CIRHlyPremium") + rd.Item("CIRPWBHlyPremium")) * 1
                        ' Example: a half-yearly instalment of 1500 shows 1500 in column 6 and
                        ' adds 3000 to sum.
                        sum = sum + ((rd.Item("BaseHlyPremium") + rd.Item("AccHlyPremium") + rd.Item("TrHlyPremium") + rd.Item("CIRHlyPremium") + rd.Item("CIRPWBHlyPremium")) * 2)
                    ElseIf Mid(rd.Item("premiummode"), 1, 1) = "Q" Then
                        D1.Item(6, i).Value = (rd.Item("BaseQlyPremium") + rd.Item("AccQlyPremium") + rd.Item("TrQlyPremium") + rd.Item("CIRQlyPremium") + rd.Item("CIRPWBQlyPremium")) * 1
                        ' Quarterly instalments are multiplied by 4, so an instalment of 800 adds
                        ' 3200 a year.
                        sum = sum + ((rd.Item("BaseQlyPremium") + rd.Item("AccQlyPremium") + rd.Item("TrQlyPremium") + rd.Item("CIRQlyPremium") + rd.Item("CIRPWBQlyPremium")) * 4)
                    ElseIf rd.Item("premiummode") = "M-ECS" Then
                        D1.Item(6, i).Value = (rd.Item("BaseMlyECSPremium") + rd.Item("AccMlyECSPremium") + rd.Item("TrMlyECSPremium") + rd.Item("CIRMlyECSPremium") + rd.Item("CIRPWBMlyECSPremium")) * 1
                        ' Monthly instalments are multiplied by 12, so 500 under M-ECS adds 6000.
                        sum = sum + ((rd.Item("BaseMlyECSPremium") + rd.Item("AccMlyECSPremium") + rd.Item("TrMlyECSPremium") + rd.Item("CIRMlyECSPremium") + rd.Item("CIRPWBMlyECSPremium")) * 12)
                    ElseIf rd.Item("premiummode") = "M-ORD" Then
                        D1.Item(6, i).Value = (rd.Item("BaseMlyORDPremium") + rd.Item("AccMlyORDPremium") + rd.Item("TrMlyORDPremium") + rd.Item("CIRMlyORDPremium") + rd.Item("CIRPWBMlyORDPremium")) * 1
                        sum = sum + ((rd.Item("BaseMlyORDPremium") + rd.Item("AccMlyORDPremium") + rd.Item("TrMlyORDPremium") + rd.Item("CIRMlyORDPremium") + rd.Item("CIRPWBMlyORDPremium")) * 12)
                    End If
                    ' Columns 7 to 10 hold the record's keys and name, presumably so that later
                    ' code can identify the row.
                    D1.Item(7, i).Value = rd.Item("PSRNO1")
                    D1.Item(9, i).Value = rd.Item("CSRNo")
                    D1.Item(8, i).Value = rd.Item("PSRNO2")
                    D1.Item(10, i).Value = rd.Item("NAME")
                    ' Each total is parsed back from the box's text with Val, increased by the
                    ' field, and written back as text. The totals therefore cover every record,
                    ' whichever branch or mode it took.
                    txtTSA_C.Text = Val(txtTSA_C.Text) + rd.Item("basesumassured")
                    txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + rd.Item("AccSumAssured")
                    txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + rd.Item("TermSumAssured")
                    txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + rd.Item("cirsumassured")
                    ' Rewritten on every record with the running sum, so after the loop it shows
                    ' the annualised total for all records.
                    txtTotalAP.Text = sum.ToString
                    ' The single-premium columns are added for every record, not only for S-mode
                    ' records.
                    txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + rd.Item("BaseSinglePremium") + rd.Item("AccSinglePremium") + rd.Item("TrSinglePremium") + rd.Item("CIRSinglePremium")
                Else
                    D1.Item(0, i).Value = rd.Item("Plancode") & "-" & rd.Item("PolicyTerm") & "-" & rd.Item("PremiumTerm")
                    D1.Item(1, i).Value = rd.Item("basesumassured")
                    D1.Item(2, i).Value = rd.Item("AccSumAssured")
                    D1.Item(3, i).Value = rd.Item("TermSumAssured")
                    D1.Item(4, i).Value = rd.Item("CIRsumassured")
                    D1.Item(5, i).Value = rd.Item("premiummode")
                    If Mid(rd.Item("premiummode"), 1, 1) = "S" Then
                        D1.Item(6, i).Value = rd.Item("BaseSinglePremium") + rd.Item("AccSinglePremium") + rd.Item("TrSinglePremium") + rd.Item("CIRSinglePremium")
                    ElseIf Mid(rd.Item("premiummode"), 1, 1) = "Y" Then
                        ' Same calculation as the first branch, except that chldPWBYlyPremium
                        ' replaces the CIRPWB column.
                        D1.Item(6, i).Value = rd.Item("BaseYlyPremium") + rd.Item("AccYlyPremium") + rd.Item("TrYlyPremium") + rd.Item("CIRylyPremium") + rd.Item("chldPWBYlyPremium")
                        sum = sum + rd.Item("BaseYlyPremium") + rd.Item("AccYlyPremium") + rd.Item("TrYlyPremium") + rd.Item("CIRylyPremium") + rd.Item("chldPWBYlyPremium")
                    ElseIf Mid(rd.Item("premiummode"), 1, 1) = "H" Then
                        D1.Item(6, i).Value = (rd.Item("BaseHlyPremium") + rd.Item("AccHlyPremium") + rd.Item("TrHlyPremium") + rd.Item("CIRHlyPremium") + rd.Item("chldPWBHlyPremium")) * 1
                        ' As above: the half-yearly instalment, including the chldPWB part, is
                        ' doubled for the annual sum.
                        sum = sum + ((rd.Item("BaseHlyPremium") + rd.Item("AccHlyPremium") + rd.Item("TrHlyPremium") + rd.Item("CIRHlyPremium") + rd.Item("chldPWBHlyPremium")) * 2)
                    ElseIf Mid(rd.Item("premiummode"), 1, 1) = "Q" Then
                        D1.Item(6, i).Value = (rd.Item("BaseQlyPremium") + rd.Item("AccQlyPremium") + rd.Item("TrQlyPremium") + rd.Item("CIRQlyPremium") + rd.Item("chldPWBQlyPremium")) * 1
                        sum = sum + ((rd.Item("BaseQlyPremium") + rd.Item("AccQlyPremium") + rd.Item("TrQlyPremium") + rd.Item("CIRQlyPremium") + rd.Item("chldPWBQlyPremium")) * 4)
                    ElseIf rd.Item("premiummode") = "M-ECS" Then
                        D1.Item(6, i).Value = (rd.Item("BaseMlyECSPremium") + rd.Item("AccMlyECSPremium") + rd.Item("TrMlyECSPremium") + rd.Item("CIRMlyECSPremium") + rd.Item("chldPWBMlyECSPremium")) * 1
                        sum = sum + ((rd.Item("BaseMlyECSPremium") + rd.Item("AccMlyECSPremium") + rd.Item("TrMlyECSPremium") + rd.Item("CIRMlyECSPremium") + rd.Item("chldPWBMlyECSPremium")) * 12)
                    ElseIf rd.Item("premiummode") = "M-ORD" Then
                        D1.Item(6, i).Value = (rd.Item("BaseMlyORDPremium") + rd.Item("AccMlyORDPremium") + rd.Item("TrMlyORDPremium") + rd.Item("CIRMlyORDPremium") + rd.Item("chldPWBMlyORDPremium")) * 1
                        sum = sum + ((rd.Item("BaseMlyORDPremium") + rd.Item("AccMlyORDPremium") + rd.Item("TrMlyORDPremium") + rd.Item("CIRMlyORDPremium") + rd.Item("chldPWBMlyORDPremium")) * 12)
                    End If
                    D1.Item(7, i).Value = rd.Item("PSRNO1")
                    D1.Item(9, i).Value = rd.Item("CSRNo")
                    D1.Item(8, i).Value = rd.Item("PSRNO2")
                    D1.Item(10, i).Value = rd.Item("NAME")
                    ' The totals accumulate exactly as in the first branch. The two branches share
                    ' them through the text boxes.
                    txtTSA_C.Text = Val(txtTSA_C.Text) + rd.Item("basesumassured")
                    txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + rd.Item("AccSumAssured")
                    txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + rd.Item("TermSumAssured")
                    txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + rd.Item("cirsumassured")
                    txtTotalAP.Text = sum.ToString
                    txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + rd.Item("BaseSinglePremium") + rd.Item("AccSinglePremium") + rd.Item("TrSinglePremium") + rd.Item("CIRSinglePremium")
                End If

                ' Moves to the next row index and adds a grid row, so the next record writes to a
                ' fresh row.
                i += 1
                D1.RowCount = D1.RowCount + 1
            End If


        End While

        Finally
        ' Runs even if a field conversion inside the loop throws, so the reader, command and
        ' connection are always closed.
        rd.Close()
        cmd.Dispose()
        cmd = Nothing
        cnn.Close()
        cnn.Dispose()
        cnn = Nothing
        End Try
    End Sub
End Class
