''' <summary>
''' Builds a grid D1 of back-dated installments running from the commencement date in txtDOC up to
''' txtToday, and works out interest on each one. Each Fill routine steps forward from the
''' commencement date by the interval of the chosen mode and writes one row per due date. For each
''' row it calls findDiff, which leaves the year, month and day gap in the shared fields diffYYYY,
''' diffMM, diffDD and Legend. btnFill_Click runs the matching Fill routine and stops if any gap
''' reached a year. Otherwise it reads waiver months from DatingBackIntTable, prices each row,
''' totals the interest and calls m.TransferBDIamttoForm3.
''' </summary>
Public Class BDI

    Dim DR As Integer
    ''' <summary>
    ''' Days per month, where index 1 to 12 are January to December and index 0 is a second
    ''' December. findDiff uses index 0 when it borrows days before a January end date, and it
    ''' rewrites index 2 for leap years.
    ''' </summary>
    Dim daysInM() As Integer = {31, 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
    Dim diffDD As Integer
    Dim diffMM As Integer
    Dim diffYYYY As Integer
    Dim Legend As String

    Private Sub BDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboMode.Items.Clear()
        ComboMode.Items.Add("Yly")
        ComboMode.Items.Add("Hly")
        ComboMode.Items.Add("Qly")
        ComboMode.Items.Add("Mly")
        ComboMode.Items.Add("Single")
    End Sub

    ''' <summary>
    ''' diffYYYY is reset here because the Fill routines leave it above zero when they stop on a gap
    ''' of a year or more, and the check after them relies on that.
    ''' </summary>
    Private Sub btnFill_Click(sender As Object, e As EventArgs) Handles btnFill.Click
        txtBDIamount.Text = "0"
        diffYYYY = 0
        ' Single has no interval, so it shares the one-row yearly fill, and only its lookup mode
        ' differs ("S" instead of "R").
        If ComboMode.Text = "Yly" Or Mid(ComboMode.Text, 1, 1) = "S" Then FillYly()
        If ComboMode.Text = "Hly" Then FillHly()
        If ComboMode.Text = "Qly" Then FillQly()
        If ComboMode.Text = "Mly" Then FillMly()
        If diffYYYY > 0 Then Exit Sub

        Dim ExtraAndFixed As Boolean = False
        Dim DBMode As String = ""
        If Mid(ComboMode.Text, 1, 1) = "S" Then DBMode = "S" Else DBMode = "R"

        Dim row As Integer = 0
        Dim normalno_DB_rate As Double = 0
        Dim normalno_DB_months As Integer = 0
        Dim lean_DB_months As Integer = 0
        Dim DBiamount As Double = 0

        ' The loop stops one row short of RowCount, because the Fill routines always leave empty
        ' rows after the last filled one.
        For row = 0 To D1.RowCount - 2

            Dim pcode As String = txtPlanCode.Text
            ' True when the commencement month is 04, 05, 07 or 08. Only the first row uses it, to
            ' choose which waiver column to subtract.
            ExtraAndFixed = Val(Mid(txtDOC.Text, 4, 2)) = 4 Or Val(Mid(txtDOC.Text, 4, 2)) = 5 Or Val(Mid(txtDOC.Text, 4, 2)) = 7 Or Val(Mid(txtDOC.Text, 4, 2)) = 8

            ' The query depends only on the plan code and mode, so every pass through the loop
            ' reads the same rule row.
            Dim selQ As String = "select * from DatingBackIntTable where plancode=? and mode=?"

            Dim cnDatingBackRules As OleDb.OleDbConnection
            cnDatingBackRules = New OleDb.OleDbConnection(m.strConnXLDB)
            If cnDatingBackRules.State = ConnectionState.Closed Then cnDatingBackRules.Open()

            Dim cdDB As OleDb.OleDbCommand
            cdDB = New OleDb.OleDbCommand(selQ, cnDatingBackRules)
            cdDB.Parameters.AddWithValue("plancode", pcode)
            cdDB.Parameters.AddWithValue("mode", DBMode)

            Dim rsD As OleDb.OleDbDataReader
            rsD = cdDB.ExecuteReader
            Try
            rsD.Read()

            ' When no rule exists for the plan and mode, both waivers are zero, so the full
            ' elapsed months are charged.
            If Not rsD.HasRows Then
                normalno_DB_rate = 0
                normalno_DB_months = 0
                lean_DB_months = 0
            Else
                normalno_DB_rate = rsD("BDIrate")
                normalno_DB_months = rsD("NormalNoInterestMonths")
                lean_DB_months = rsD("LeanMonthsWaiver")
            End If

            Finally
            rsD.Close()
            cdDB.Dispose()
            cdDB = Nothing

            cnDatingBackRules.Close()
            cnDatingBackRules.Dispose()
            cnDatingBackRules = Nothing
            End Try

            Dim DBmonths As Integer = 0

            If Not IsDBNull(D1.Rows(row).Cells(4).Value) Then DBmonths = Val(D1.Rows(row).Cells(4).Value)


            ' Waiver months reduce only the first installment. For example, with 5 elapsed months
            ' and a 3-month waiver, 2 months are charged.
            If row = 0 Then
                If Not ExtraAndFixed Then
                    DBmonths = DBmonths - normalno_DB_months
                Else
                    DBmonths = DBmonths - lean_DB_months
                End If
            End If

            ' Interest is premium × months × annual rate ÷ 1200, rounded to 2 places. For example,
            ' 1000 × 3 × 9 ÷ 1200 = 22.5. If the waiver is larger than the elapsed months, the
            ' result is negative and is charged as 0, but the negative count is still written to
            ' column 5.
            If DBmonths >= 0 Then DBiamount = Math.Round(Val(txtPrmAmount.Text) * DBmonths * Val(txtIntRate.Text) / (100 * 12), 2) Else DBiamount = 0

            D1.Rows(row).Cells(5).Value = DBmonths
            D1.Rows(row).Cells(6).Value = DBiamount
            txtBDIamount.Text = Val(txtBDIamount.Text) + DBiamount

            ' A later row with no chargeable months is shown blank rather than as zeros. The first
            ' row keeps its 0 values.
            If DBmonths = 0 Then
                If row > 0 Then
                    D1.Rows(row).Cells(5).Value = ""
                    D1.Rows(row).Cells(6).Value = ""
                End If
            End If

        Next

        m.TransferBDIamttoForm3()

    End Sub

    Private Sub btnShowDatingBackRules_Click(sender As Object, e As EventArgs) Handles btnShowDatingBackRules.Click
        DatingBackRules.Show()
    End Sub

    Private Sub FillHly()
        DR = -1
        ' Dates are cut out by position, so they must be in dd/mm/yyyy form. The day of
        ' commencement stays fixed for every later due date.
        Dim intmY As String = Mid(txtDOC.Text, 7, 4)
        Dim intmM As String = Mid(txtDOC.Text, 4, 2)
        Dim intmD As String = Mid(txtDOC.Text, 1, 2)
        Dim cmpYear As String = Mid(txtToday.Text, 7, 4)
        Dim cmpMonth As String = Mid(txtToday.Text, 4, 2)
        Dim cmpDay As String = Mid(txtToday.Text, 1, 2)

        ' The grid is reset to two rows, and one more row is added after each filled one, so a
        ' blank row always follows the last due date.
        D1.RowCount = 2

        ' The dates are compared as yyyymmdd strings. This only orders them correctly because each
        ' part has a fixed width, which is why the month is padded back to two digits below.
        Do While intmY & intmM & intmD <= cmpYear & cmpMonth & cmpDay
            DR = DR + 1

            D1.Rows(DR).Cells(0).Value = txtPrmAmount.Text
            D1.Rows(DR).Cells(1).Value = intmD & "/" & intmM & "/" & intmY
            D1.Rows(DR).Cells(2).Value = txtToday.Text
            findDiff(D1.Rows(DR).Cells(1).Value, D1.Rows(DR).Cells(2).Value)

            If diffYYYY <= 0 Then
                D1.Rows(DR).Cells(3).Value = Legend

                ' Fifteen or more leftover days count as a whole month. For example, 1 month 19
                ' days becomes 2 months.
                If diffDD >= 15 Then diffMM += 1
                D1.Rows(DR).Cells(4).Value = diffMM.ToString
                ' The half-yearly step adds 6 months. Any total above 12 wraps into the next year,
                ' so 09 becomes 03 of the following year.
                intmM = Val(intmM) + 6
                If Val(intmM) > 12 Then
                    intmM = Val(intmM) - 12
                    ' Adding 1 to the year string converts it to a number, and the result is
                    ' stored back as text.
                    intmY = intmY + 1
                    If intmM.Length < 2 Then intmM = "0" & intmM
                Else
                    If intmM.Length < 2 Then intmM = "0" & intmM
                End If

                D1.RowCount = D1.RowCount + 1

            Else
                ' Rows already added stay in the grid but are not priced by btnFill_Click.
                MsgBox("Dating Back not allowed. It is more than a Year.", MsgBoxStyle.Information, m.strCompany)
                ' Rows added before this point stay in the grid, but btnFill_Click skips pricing
                ' because diffYYYY is now above zero.
                Exit Sub

            End If
        Loop

    End Sub

    Private Sub FillMly()
        DR = -1
        Dim intmY As String = Mid(txtDOC.Text, 7, 4)
        Dim intmM As String = Mid(txtDOC.Text, 4, 2)
        Dim intmD As String = Mid(txtDOC.Text, 1, 2)
        Dim cmpYear As String = Mid(txtToday.Text, 7, 4)
        Dim cmpMonth As String = Mid(txtToday.Text, 4, 2)
        Dim cmpDay As String = Mid(txtToday.Text, 1, 2)

        D1.RowCount = 2

        Do While intmY & intmM & intmD <= cmpYear & cmpMonth & cmpDay
            DR = DR + 1

            D1.Rows(DR).Cells(0).Value = txtPrmAmount.Text
            D1.Rows(DR).Cells(1).Value = intmD & "/" & intmM & "/" & intmY
            D1.Rows(DR).Cells(2).Value = txtToday.Text
            findDiff(D1.Rows(DR).Cells(1).Value, D1.Rows(DR).Cells(2).Value)

            If diffYYYY <= 0 Then
                D1.Rows(DR).Cells(3).Value = Legend

                If diffDD >= 15 Then diffMM += 1
                D1.Rows(DR).Cells(4).Value = diffMM.ToString
                ' Same walk as FillHly, but the monthly step adds 1 month.
                intmM = Val(intmM) + 1
                If Val(intmM) > 12 Then
                    intmM = Val(intmM) - 12
                    intmY = intmY + 1
                    If intmM.Length < 2 Then intmM = "0" & intmM
                Else
                    If intmM.Length < 2 Then intmM = "0" & intmM
                End If

                D1.RowCount = D1.RowCount + 1

            Else
                MsgBox("Dating Back not allowed. It is more than a Year.", MsgBoxStyle.Information, m.strCompany)
                Exit Sub

            End If
        Loop

    End Sub

    Private Sub FillQly()
        DR = -1
        Dim intmY As String = Mid(txtDOC.Text, 7, 4)
        Dim intmM As String = Mid(txtDOC.Text, 4, 2)
        Dim intmD As String = Mid(txtDOC.Text, 1, 2)
        Dim cmpYear As String = Mid(txtToday.Text, 7, 4)
        Dim cmpMonth As String = Mid(txtToday.Text, 4, 2)
        Dim cmpDay As String = Mid(txtToday.Text, 1, 2)

        D1.RowCount = 2

        Do While intmY & intmM & intmD <= cmpYear & cmpMonth & cmpDay
            DR = DR + 1

            D1.Rows(DR).Cells(0).Value = txtPrmAmount.Text
            D1.Rows(DR).Cells(1).Value = intmD & "/" & intmM & "/" & intmY
            D1.Rows(DR).Cells(2).Value = txtToday.Text
            findDiff(D1.Rows(DR).Cells(1).Value, D1.Rows(DR).Cells(2).Value)

            If diffYYYY <= 0 Then
                D1.Rows(DR).Cells(3).Value = Legend

                If diffDD >= 15 Then diffMM += 1
                D1.Rows(DR).Cells(4).Value = diffMM.ToString
                ' Same walk as FillHly, but the quarterly step adds 3 months.
                intmM = Val(intmM) + 3
                If Val(intmM) > 12 Then
                    intmM = Val(intmM) - 12
                    intmY = intmY + 1
                    If intmM.Length < 2 Then intmM = "0" & intmM
                Else
                    If intmM.Length < 2 Then intmM = "0" & intmM
                End If

                D1.RowCount = D1.RowCount + 1

            Else
                MsgBox("Dating Back not allowed. It is more than a Year.", MsgBoxStyle.Information, m.strCompany)
                Exit Sub

            End If

        Loop

    End Sub

    Private Sub FillYly()
        ' Writes only row 0, covering the whole span from commencement to today. It leaves
        ' diffYYYY set so btnFill_Click can stop if the span is a year or more.
        DR = 0
        D1.RowCount = 2

        D1.Rows(DR).Cells(0).Value = txtPrmAmount.Text
        D1.Rows(DR).Cells(1).Value = txtDOC.Text
        D1.Rows(DR).Cells(2).Value = txtToday.Text
        findDiff(D1.Rows(DR).Cells(1).Value, D1.Rows(DR).Cells(2).Value)

        If diffYYYY <= 0 Then
            D1.Rows(DR).Cells(3).Value = Legend

            If diffDD >= 15 Then diffMM += 1
            D1.Rows(DR).Cells(4).Value = diffMM.ToString
        Else
            MsgBox("Dating Back not allowed. It is more than a Year.", MsgBoxStyle.Information, m.strCompany)
        End If

    End Sub

    Private Sub findDiff(ByVal fromDate As Object, ByVal ToDate As Object)

        Dim fromD As String = Mid(fromDate, 1, 2)
        Dim fromM As String = Mid(fromDate, 4, 2)
        Dim fromY As String = Mid(fromDate, 7, 4)

        Dim ToD As String = Mid(ToDate, 1, 2)
        Dim ToM As String = Mid(ToDate, 4, 2)
        Dim ToY As String = Mid(ToDate, 7, 4)

        Dim fDate As Boolean = False

        Dim fromMonth As Integer
        Dim toMonth As Integer

        diffDD = 0
        diffMM = 0
        diffYYYY = 0

        If ToY & ToM & ToD = fromY & fromM & fromD Then fDate = True

        ' Moves each month back by one, with January becoming month 12 of the previous year. Both
        ' dates get the same shift, so the month count between them does not change.
        If Val(fromM) <> 1 Then fromM = fromM - 1 Else : fromM = 12 : fromY = Val(fromY) - 1
        If Val(ToM) <> 1 Then ToM = ToM - 1 Else : ToM = 12 : ToY = Val(ToY) - 1

        ' For example, 20/01/2024 gives 12 + 2023×12 = 24288, and 10/03/2024 gives 2 + 2024×12 =
        ' 24290.
        fromMonth = Val(fromM) + (Val(fromY) * 12)
        toMonth = Val(ToM) + (Val(ToY) * 12)

        ' The leap test uses the shifted end year and only checks divisibility by 4.
        If Val(ToY) Mod 4 <> 0 Then daysInM(2) = 28 Else daysInM(2) = 29

        ' When the end day is before the start day, a month is borrowed. The days of the month
        ' before the end month are added, and one month is taken off. In the example, 10 + 29 = 39
        ' days minus 20 gives 19 days, and 24289 − 24288 gives 1 month.
        If Val(ToD) < Val(fromD) Then
            Dim TmpM As Integer = Val(Mid(ToDate, 4, 2))
            TmpM = TmpM - 1

            ToD = Val(ToD) + daysInM(TmpM)
            toMonth = toMonth - 1
        End If

        diffDD = Val(ToD) - Val(fromD)
        diffMM = toMonth - fromMonth

        ' Twelve or more months are split into whole years and the remaining months. For example,
        ' 14 months becomes 1 year and 2 months.
        If diffMM > 11 Then diffYYYY = ((diffMM - (diffMM Mod 12)) / 12) : diffMM = diffMM Mod 12

        ' Legend is the text written to column 3 of the row being filled, for example "Y  0 :: M
        ' 1 :: D  19".
        Legend = "Y  " & diffYYYY.ToString & " :: M  " & diffMM.ToString & " :: D  " & diffDD.ToString

    End Sub

End Class
