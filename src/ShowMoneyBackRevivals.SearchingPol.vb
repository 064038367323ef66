' Finds the policies in NewPolicyMaster whose plan code and dates qualify and lists them in the
' grid DGV, after first emptying MoneyBackRevivalTable. It then calls btnBuildMBRMaster once for
' each listed row. Seven query groups each pair a set of plan codes with a list of month offsets
' from DOC and a value for grid column 5. Each offset runs its own query, and every match is
' appended at the shared counter totalRecord, so rows from all groups follow one another. The date
' tests cut FUP and DOC as dd/mm/yyyy text and compare them with the day, month and year in
' txtDDtoday, txtMMtoday and txtYYYYtoday. PP01 counts rows found and then rows built.
Partial Public Class ShowMoneyBackRevivals
    Inherits System.Windows.Forms.Form

    Private Sub SearchingPol()
        ' Both buttons stay disabled until every listed row has gone through btnBuildMBRMaster at
        ' the end, so neither can act on a half-built list.
        btnPrintLetter.Enabled = False
        btnShowPMdata.Enabled = False

        PP01.Value = 0
        Dim diffMonths(), diffMonth() As Integer
        Dim t As Integer
        Dim totalRecord As Integer = 0
        ' Setting RowCount to 1 drops every row left from the previous search before the grid is
        ' regrown with empty rows below.
        DGV.RowCount = 1
        ' Every run starts from an empty MoneyBackRevivalTable, so no rows from an earlier search
        ' remain in it.
        Dim sql As String = "delete from MoneyBackRevivalTable"
        If con.State = ConnectionState.Closed Then con.Open()
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        cmd.ExecuteNonQuery()
        ' Rows are written by index, so 15000 is the capacity for all seven groups together;
        ' DGV.Item with a row index past the end throws.
        DGV.RowCount = 15000
        ' Element 0 is never read, because t is raised before use; it repeats the count that the
        ' loop bound 4 also states. Elements 1 to 4 are offsets in months after DOC.
        diffMonths = New Integer() {4, 60, 120, 180, 240}
        ' Both names refer to the same array object, so lines that use either name read the same
        ' offsets.
        diffMonth = diffMonths
        ' Element t is written as text into column 5 for rows matched with offset t; in this group
        ' every offset gives 15.
        Dim retroM() As Integer = {4, 15, 15, 15, 15}
        Dim retroMT() As Integer = retroM
        t = 0
        Do While t < 4
            t = t + 1
            sql = "select * from NewPolicyMaster where (PlanCode = '93' or PlanCode = '093' or PlanCode = '821' or PlanCode = '157' or PlanCode = '126') and "
            ' Keeps an FUP from the last 60 months, counting months as month + year * 12. For
            ' 06/2024 the right side is 24294. An FUP in 01/2023 gives 24277 + 61 = 24338 and
            ' passes, while 05/2019 gives 24233 + 61 = 24294 and fails, since the test is strict.
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            ' Requires an FUP more than 180 rough days old, counting day + month * 30 + year *
            ' 365. For 15/06/2024 the right side is 15 + 180 + 738760 = 738955; FUP 10/01/2023
            ' gives 10 + 30 + 738395 + 180 = 738615 and passes.
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            ' The month DOC + diffMonth(t) must fall after the FUP month and no later than the
            ' current month. For example, DOC 05/03/2019 gives 24231, and with offset 60 that is
            ' 24291, which is above the FUP's 24277 and below 24295. A policy is listed once for
            ' every offset that lands in this window.
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            ' Drops policies whose term has run out; with Term 20 the example gives 24231 + 240 =
            ' 24471, above 24294. Val turns an empty or non-numeric box into 0, but CDbl throws,
            ' so a blank month or year box stops the search here.
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            ' Value equals totalRecord before each row and Maximum stays one above it, so the
            ' increment below never pushes Value past Maximum.
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            Do While rd.Read
                ' The row index continues across offsets and groups; columns 0 and 3 are left
                ' unwritten by this method.
                DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                DGV.Item(5, totalRecord).Value = retroMT(t).ToString
                ' Column 6 joins PlanCode, Term and PPT with hyphens.
                DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                totalRecord = totalRecord + 1
                PP01.Value = PP01.Value + 1
                PP01.Maximum = totalRecord + 1
            Loop
        Loop
        ' This group covers plans 75, 820, 155 and 125 at 60, 120 and 180 months, with column 5
        ' set to 20.
        diffMonths = New Integer() {3, 60, 120, 180}
        diffMonth = diffMonths
        Dim retroM1() As Integer = {3, 20, 20, 20}
        Dim retroMT1() As Integer = retroM1
        t = 0
        Do While t < 3
            t = t + 1
            sql = "select * from NewPolicyMaster where (PlanCode = '75' or PlanCode = '820' or PlanCode = '155' or PlanCode = '125') and "
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            ' Only this group catches errors. An error ends the current offset's reading, keeps
            ' the rows already counted and moves on to the next offset. A row whose writing was
            ' cut off is overwritten by the next match, because totalRecord was not advanced for
            ' it.
            Try
                Do While rd.Read
                    DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                    DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                    DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                    DGV.Item(5, totalRecord).Value = retroMT1(t).ToString
                    DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                    totalRecord = totalRecord + 1
                    PP01.Value = PP01.Value + 1
                    PP01.Maximum = totalRecord + 1
                Loop
            Catch ex As Exception
            End Try

        Loop

        ' This group covers plan 75 again at 48 and 96 months with value 30, so a '75' policy can
        ' be listed by both this group and the one before it.
        diffMonths = New Integer() {2, 48, 96}
        diffMonth = diffMonths
        Dim retroM2() As Integer = {2, 30, 30}
        Dim retroMT2() As Integer = retroM2
        t = 0
        Do While t < 2
            t = t + 1
            ' Only this group leaves out an FUP of '00/00/0000'.
            sql = "select * from NewPolicyMaster where (PlanCode = '75' ) and (Not FUP='00/00/0000') and "
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            Do While rd.Read
                DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                DGV.Item(5, totalRecord).Value = retroMT2(t).ToString
                DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                totalRecord = totalRecord + 1
                PP01.Value = PP01.Value + 1
                PP01.Maximum = totalRecord + 1
            Loop
        Loop
        ' This group covers plan 107 at 48, 96 and 144 months with value 25.
        diffMonths = New Integer() {3, 48, 96, 144}
        diffMonth = diffMonths
        Dim retroM3() As Integer = {3, 25, 25, 25}
        Dim retroMT3() As Integer = retroM3
        t = 0
        Do While t < 3
            t = t + 1
            sql = "select * from NewPolicyMaster where (PlanCode = '107' ) and "
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            ' diffMonths(t) and diffMonth(t) are the same element here.
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonths(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            Do While rd.Read
                DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                DGV.Item(5, totalRecord).Value = retroMT3(t).ToString
                DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                totalRecord = totalRecord + 1
                PP01.Value = PP01.Value + 1
                PP01.Maximum = totalRecord + 1
            Loop
        Loop
        ' This group covers plan 108 at 48, 96, 144 and 180 months with value 20.
        diffMonths = New Integer() {4, 48, 96, 144, 180}
        diffMonth = diffMonths
        Dim retroM4() As Integer = {4, 20, 20, 20, 20}
        Dim retroMT4() As Integer = retroM4
        t = 0
        Do While t < 4
            t = t + 1
            sql = "select * from NewPolicyMaster where (PlanCode = '108' ) and "
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonths(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            Do While rd.Read
                DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                DGV.Item(5, totalRecord).Value = retroMT4(t).ToString
                DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                totalRecord = totalRecord + 1
                PP01.Value = PP01.Value + 1
                PP01.Maximum = totalRecord + 1
            Loop
        Loop
        ' This group covers plans 154 and 123 at 48 and 96 months with value 20.
        diffMonths = New Integer() {2, 48, 96}
        diffMonth = diffMonths
        Dim retroM5() As Integer = {2, 20, 20}
        Dim retroMT5() As Integer = retroM5
        t = 0
        Do While t < 2
            t = t + 1
            sql = "select * from NewPolicyMaster where (PlanCode = '154' or PlanCode = '123' ) and "
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonths(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            Do While rd.Read
                DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                DGV.Item(5, totalRecord).Value = retroMT5(t).ToString
                DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                totalRecord = totalRecord + 1
                PP01.Value = PP01.Value + 1
                PP01.Maximum = totalRecord + 1
            Loop
        Loop
        ' This group covers plans 155 and 124 at 60 and 120 months with value 25; plan 155 is also
        ' queried in the second group.
        diffMonths = New Integer() {2, 60, 120}
        diffMonth = diffMonths
        Dim retroM6() As Integer = {2, 25, 25}
        Dim retroMT6() As Integer = retroM6
        t = 0
        Do While t < 2
            t = t + 1
            sql = "select * from NewPolicyMaster where (PlanCode = '155' or PlanCode = '124' ) and "
            sql = sql & "( (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) + 61 > " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 & ") and "
            sql = sql & " ((Mid(FUP,1,2) + Mid(FUP,4,2) * 30 + Mid(FUP,7,4) * 365) + 180) < " & Val(txtDDtoday.Text) + Val(txtMMtoday.Text) * 30 + Val(txtYYYYtoday.Text) * 365 & " and  ("
            sql = sql & " ( (((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonth(t) & ") > (Mid(FUP,4,2)  + Mid(FUP,7,4) * 12) and ((Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + " & diffMonths(t) & ") < " & Val(txtMMtoday.Text) + Val(txtYYYYtoday.Text) * 12 + 1 & " ))) and "
            sql = sql & "( (Mid(DOC,4,2) + Mid(DOC,7,4) * 12) + (Term * 12)  + 0 > " & CDbl(txtMMtoday.Text) + CDbl(txtYYYYtoday.Text) * 12 & ")"
            Dim rd As OleDb.OleDbDataReader = New OleDb.OleDbCommand(sql, con).ExecuteReader
            PP01.Maximum = totalRecord + 1
            PP01.Minimum = 0
            Do While rd.Read
                DGV.Item(1, totalRecord).Value = rd.Item("PolicyNumber")
                DGV.Item(2, totalRecord).Value = rd.Item("CusName")
                DGV.Item(4, totalRecord).Value = rd.Item("PolCode")
                DGV.Item(5, totalRecord).Value = retroMT6(t).ToString
                DGV.Item(6, totalRecord).Value = rd.Item("PlanCode") & "-" & rd.Item("Term") & "-" & rd.Item("PPT")
                totalRecord = totalRecord + 1
                PP01.Value = PP01.Value + 1
                PP01.Maximum = totalRecord + 1
            Loop
        Loop
        ' Trims the grid to the filled rows plus one, so RowCount - 2 below is the last filled
        ' index. With no matches RowCount becomes 1 and the build loop does not run.
        DGV.RowCount = totalRecord + 1
        ' MsgBox is modal, so the build pass starts only after the count has been dismissed.
        MsgBox("SB Revivals Cases=" & totalRecord.ToString, MsgBoxStyle.Information, m.strCompany)
        ' In the second pass Value starts at 1 and rises once per built row, ending at totalRecord
        ' + 1, which equals Maximum.
        PP01.Value = 1
        PP01.Maximum = totalRecord + 1
        PP01.Minimum = 0
        ' rowNumber starts at -1 and is raised before each call, so btnBuildMBRMaster runs with
        ' rowNumber set to 0 through totalRecord - 1, in grid order.
        rowNumber = -1
        Do While rowNumber < DGV.RowCount - 2
            rowNumber = rowNumber + 1
            btnBuildMBRMaster()
            PP01.Value = PP01.Value + 1
            PP01.Maximum = totalRecord + 1
        Loop
        ' DGV.RowCount is totalRecord + 1 here, the same as Maximum, so this leaves the bar full.
        PP01.Value = DGV.RowCount
        btnPrintLetter.Enabled = True
        btnShowPMdata.Enabled = True
        ' con is closed, not disposed, so the open check above reopens it for the next Search.
        con.Close()
    End Sub
End Class
