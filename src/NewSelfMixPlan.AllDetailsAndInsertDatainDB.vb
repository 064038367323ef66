' Shows a saved mixed-plan quotation in the DVPlan grid with its totals, and saves the grid back
' as quotation records. AllDetails reads every NewQuotations row for one code into the grid and
' fills the sum-assured, yearly, single and grand-total boxes. Button5 checks that the required
' text boxes are filled, then insertDatainDB writes one record per grid row, all under the current
' QID. Button6 fills in a fresh QID, and Button2 runs the cash flow and the summary before opening
' the presentation form.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    Private Sub AllDetails(ByVal qtCode As String)
        ' The grid is cleared first so that reloading a quotation does not add its rows to ones
        ' already shown, and cnt stays the index of the row just added.
        DVPlan.Rows.Clear()
        Dim cnt As Integer = 0
        Dim Command As OleDbCommand
        Dim Cn As OleDbConnection
        Dim rs As OleDbDataReader = Nothing
        Dim sql As String
        Dim total As Integer = 0
        Dim tyly As Integer = 0
        Dim tsgl As Integer = 0

        sql = "select * from NewQuotations where QTCode=?"
        Cn = New OleDbConnection(Module8.u.strConnAgent)
        Try
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Command = New OleDbCommand(sql, Cn)
        ' A Nothing code is sent as an empty string, so the query runs and matches no rows instead
        ' of failing on a null parameter.
        Command.Parameters.AddWithValue("@QTCode", If(qtCode, ""))
        rs = Command.ExecuteReader()
        While rs.Read
            DVPlan.Rows.Add()
            ' The title and name boxes are overwritten on every row, so the values from the last
            ' row read are the ones left showing.
            txttitle.Text = rs("CTitle")
            txtNane.Text = rs("CName")
            DVPlan.Item(0, cnt).Value = rs("Plan")
            DVPlan.Item(1, cnt).Value = rs("CAge")
            DVPlan.Item(2, cnt).Value = rs("Term")

            DVPlan.Item(3, cnt).Value = rs("PPT")
            DVPlan.Item(4, cnt).Value = rs("DOC")
            DVPlan.Item(5, cnt).Value = rs("SO")
            DVPlan.Item(6, cnt).Value = rs("SA")
            DVPlan.Item(7, cnt).Value = rs("YlyBPrem")
            DVPlan.Item(8, cnt).Value = rs("AccSA")
            DVPlan.Item(9, cnt).Value = rs("DABYes")
            DVPlan.Item(10, cnt).Value = rs("Tax")
            DVPlan.Item(11, cnt).Value = rs("Mode")
            DVPlan.Item(12, cnt).Value = rs("Bonus")
            DVPlan.Item(13, cnt).Value = rs("BonusYes")
            DVPlan.Item(14, cnt).Value = rs("Yly")
            DVPlan.Item(15, cnt).Value = rs("Hly")
            DVPlan.Item(16, cnt).Value = rs("Qly")
            DVPlan.Item(17, cnt).Value = rs("ECS")
            DVPlan.Item(18, cnt).Value = rs("Sgl")
            DVPlan.Item(19, cnt).Value = rs("Dly")

            DVPlan.Item(20, cnt).Value = rs("RBonus")
            DVPlan.Item(21, cnt).Value = rs("RFAB")
            DVPlan.Item(22, cnt).Value = rs("CTitle")
            DVPlan.Item(23, cnt).Value = rs("CName")
            DVPlan.Item(24, cnt).Value = rs("DAge")
            DVPlan.Item(25, cnt).Value = rs("PenNo")
            DVPlan.Item(26, cnt).Value = rs("PenMaturty")
            DVPlan.Item(27, cnt).Value = rs("PenMode")
            DVPlan.Item(28, cnt).Value = rs("Loyalty")
            ' Column 29 is always set to "Yes" for loaded rows. The save routine copies only
            ' columns 0 to 27.
            DVPlan.Item(29, cnt).Value = "Yes"

            ' The running totals add the SA, Yly and Sgl columns of every row. For example, Yly
            ' values 1000 and 1500 with Sgl values 0 and 5000 give TY 2500, TS 5000 and a grand
            ' total of 7500.
            total = total + rs("SA")
            tyly = tyly + rs("Yly")
            tsgl = tsgl + rs("Sgl")
            cnt = cnt + 1

        End While

        Command.Dispose()
        Command = Nothing
        Finally
            ' The reader is closed before the connection. It is still Nothing if opening the
            ' connection or running the query failed, which is why it is checked first.
            If rs IsNot Nothing Then rs.Close()
            Cn.Close()
            Cn.Dispose()
        End Try
        Cn = Nothing
        ' The totals are written after the Finally block, so they appear only when the read
        ' finished without an exception.
        txtTSA.Text = total
        txtTY.Text = tyly
        txtTS.Text = tsgl
        txtGTotal.Text = Val(tyly) + Val(tsgl)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If txtNane.Text = "" Then
            MsgBox("Name text blank.", 16, m.strCompany)
            Exit Sub
        End If
        If txtAge.Text = "" Then
            MsgBox("Age text blank.", 16, m.strCompany)
            Exit Sub
        End If
        ' The sum assured, premium and maturity boxes must all be non-blank before the save runs.
        If txtSA.Text = "" Or txtPrm.Text = "" Or txtMat.Text = "" Then
            MsgBox("Sum Assured or Premium or Maturity text blank.", 16, m.strCompany)
            Exit Sub
        Else
            insertDatainDB()
        End If
    End Sub
    Private Sub insertDatainDB()
        If DVPlan.Rows.Count < 1 Then
            MsgBox("Please Calculate First ..", 16, Module3.q.strCompany)
            Exit Sub
        End If
        ' When CheckQuotations returns 1, the save stops before any row is inserted, so a
        ' quotation is never saved twice.
        If CheckQuotations(QID.Text) = 1 Then
            MsgBox("Quotation Already saved..", 16, Module3.q.strCompany)
            Exit Sub
        End If

        With DVPlan
            For i As Integer = 0 To .Rows.Count - 1
                Dim strArr() As String = Nothing

                Dim quoteId As String = QID.Text
                Dim [Type] As String = "MIXPLAN"
                Dim age As String = DOB.Text
                Dim pt As String = "0"
                Dim pcode As String = ""
                Dim ppt As String = "MIXPLAN"
                Dim docDate As String = ""
                Dim Loyal As String = txtLoyal.Text

                ' ReDim 35 gives 36 slots, 0 to 35. Grid columns 0 to 27 fill slots 2 to 29. The
                ' age, fixed codes and loyalty come from the form rather than the grid.
                ReDim strArr(35)
                strArr(0) = quoteId
                strArr(1) = [Type]
                strArr(2) = .Item(0, i).Value
                strArr(3) = .Item(1, i).Value
                strArr(4) = .Item(2, i).Value
                strArr(5) = .Item(3, i).Value
                strArr(6) = .Item(4, i).Value
                strArr(7) = .Item(5, i).Value
                strArr(8) = .Item(6, i).Value
                strArr(9) = .Item(7, i).Value
                strArr(10) = .Item(8, i).Value
                strArr(11) = .Item(9, i).Value
                strArr(12) = .Item(10, i).Value
                strArr(13) = .Item(11, i).Value
                strArr(14) = .Item(12, i).Value
                strArr(15) = .Item(13, i).Value
                strArr(16) = .Item(14, i).Value
                strArr(17) = .Item(15, i).Value
                strArr(18) = .Item(16, i).Value
                strArr(19) = .Item(17, i).Value
                strArr(20) = .Item(18, i).Value
                strArr(21) = .Item(19, i).Value
                strArr(22) = .Item(20, i).Value
                strArr(23) = .Item(21, i).Value
                strArr(24) = .Item(22, i).Value
                strArr(25) = .Item(23, i).Value
                strArr(26) = .Item(24, i).Value
                strArr(27) = .Item(25, i).Value
                strArr(28) = .Item(26, i).Value
                strArr(29) = .Item(27, i).Value
                strArr(30) = age
                strArr(31) = pt
                strArr(32) = pcode
                strArr(33) = ppt
                strArr(34) = docDate
                ' The loyalty value comes from txtLoyal, not from grid column 28, so every row
                ' gets the same loyalty.
                strArr(35) = Loyal


                InsertQuotation(strArr)

            Next
            ' The success message is shown once, after all rows have been passed to
            ' InsertQuotation.
            MsgBox("Quotation Saved successfully..", 64, Module3.q.strCompany)

        End With
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' QID receives the value that CountNextValue returns for the NewQuotations table. This
        ' value is later stored with every saved row.
        QID.Text = CountNextValue("NewQuotations")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DVPlan.RowCount < 1 Then
            MsgBox("Please Add Plans First..", 16, m.strCompany)
        Else
            ' GenCashFlow runs before the summary and before the presentation form is shown, and
            ' none of them runs while the grid has no rows.
            GenCashFlow()
            NewSinglePlan.DoSummaryDV2(Me)
            GeneratePresentationSelfMixPlan.Show()

        End If
    End Sub

End Class
