' Plan calculations for the GS06 form: age from a birth date, bonus, FAB, premium-rate and
' surrender-factor lookups, loan value, plan eligibility per grid row, and saving the grid for the
' composition table. Each lookup opens its own OleDb connection from Module3.q.strConnXLDB, reads
' only the first matching row, and closes the connection. Results go to form fields
' (BonForThisPlan, DynamicFAB, Loanvalue, planStore, CountForArray) or to Module3.q (BonusRate,
' FAB, TPR), where other code reads them. Clicking column 2 of DVG1 runs FillPlans for that row
' and carries the plan down from the row above.
Imports System.Data.OleDb
Partial Public Class GS06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compares the birth date passed in as DD, MM and YYYY with the date in ComboDD, ComboMM and
    ''' ComboYYYY, and writes the age in whole years to txtAge.
    ''' </summary>
    Sub CalAge(ByVal DD, ByVal MM, ByVal YYYY)
        Dim ErrorDob As Boolean = False
        ' A typed numeric age only sets ErrorDob while txtDOB still shows today's date, as the
        ' picker shows it (dd/MM/yyyy). Then the typed age is kept, no age is computed, and txtDOB
        ' is back-dated below.
        If Module3.q.ageEnteredBit = True Then
            If txtAge.Text <> "" Then
                If IsNumeric(txtAge.Text) Then
                    If txtDOB.Text <> Now.ToString("dd/MM/yyyy") Then
                        ErrorDob = False
                    Else
                        ErrorDob = True
                    End If
                End If
            End If
        End If
        If ErrorDob = False Then
            Dim FDay As Integer
            Dim FMonth As Integer
            Dim FYear As Integer
            FDay = DD
            FMonth = MM
            FYear = YYYY
            Dim ADD_DAYS As Integer = 0
            Dim ADD_MONTH As Integer = 0
            Dim ADD_YEAR As Integer = 0
            Dim CDay As Integer = 0
            Dim Cmonth As Integer = 0
            Dim CYear As Integer = 0
            CDay = Val(ComboDD.Text)
            Cmonth = Val(ComboMM.Text)
            CYear = Val(ComboYYYY.Text)
            ' Borrowing always takes a 30-day month and a 12-month year, whatever the real month
            ' lengths are.
            If CDay < FDay Then
                CDay += 30
                Cmonth -= 1
            End If
            ADD_DAYS = CDay - FDay
            If Cmonth < FMonth Then
                Cmonth += 12
                CYear -= 1
            End If
            ADD_MONTH = Cmonth - FMonth
            ADD_YEAR = CYear - FYear
            ' More than five months past the last birthday counts as the next year. Example: born
            ' 15/08/1990 with 10/03/2024 in the combos gives CDay 40, Cmonth 2, then Cmonth 14 and
            ' CYear 2023. That is 6 months and 33 years, rounded up to 34.
            If ADD_MONTH > 5 Then
                ADD_YEAR = ADD_YEAR + 1
            End If
            txtAge.Text = ADD_YEAR.ToString
        End If
        ' The loop body runs at most once because it clears ErrorDob first. Only the year changes,
        ' so "10/03/2024" with age 30 becomes "10/03/1994".
        Do While ErrorDob = True
            ErrorDob = False
            txtDOB.Text = Mid(txtDOB.Text, 1, 2) + "/" + Mid(txtDOB.Text, 4, 2) + "/" + (Val(Mid(txtDOB.Text, 7, 4)) - Val(txtAge.Text)).ToString
            ' Clearing the flag makes the next call compute the age from the date instead of
            ' back-dating again.
            Module3.q.ageEnteredBit = False
        Loop


    End Sub
    ''' <summary>
    ''' Looks up the bonus rate for the plan whose term range contains polterm. It sets both
    ''' BonForThisPlan and Module3.q.BonusRate, or sets both to 0 when nothing matches.
    ''' </summary>
    Private Sub calBonus(ByVal plancode, ByVal polterm)
        Dim strConnDB As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        Dim strsql As String = 0
        ' Only these three codes lose their leading zero to match the table's plan values; any
        ' other code, such as "091", is queried as given.
        If plancode = "014" Then
            plancode = "14"
        End If
        If plancode = "088" Then
            plancode = "88"
        End If
        If plancode = "090" Then
            plancode = "90"
        End If
        strsql = "SELECT BonusRate" & " from Bonus_sach_rates2007" & " where plan = ?" & " and minpolterm <= ?" & " and maxpolterm >= ?"
        If strConnDB.State = ConnectionState.Closed Then
            strConnDB.Open()
        End If
        Dim cmd As New OleDbCommand(strsql, strConnDB)
        ' OleDb binds "?" placeholders by position, not by name, so these parameters must be added
        ' in the same order as the placeholders.
        cmd.Parameters.AddWithValue("@plan", CStr(plancode))
        cmd.Parameters.AddWithValue("@minpolterm", CDbl(polterm))
        cmd.Parameters.AddWithValue("@maxpolterm", CDbl(polterm))
        Dim MyReader As OleDb.OleDbDataReader = cmd.ExecuteReader()

        ' HasRows is still false after Read when no row matches; if several rows match, only the
        ' first is used.
        MyReader.Read()
        If Not MyReader.HasRows Then
            BonForThisPlan = 0
            Module3.q.BonusRate = 0
        Else
            BonForThisPlan = MyReader("Bonusrate")
            Module3.q.BonusRate = MyReader("Bonusrate")
        End If
        cmd.Dispose()
        cmd = Nothing
        strConnDB.Close()
        strConnDB.Dispose()
        strConnDB = Nothing
    End Sub
    ''' <summary>
    ''' Puts the FAB for the row whose term equals polterm and whose range safrom..sato contains sa
    ''' into Module3.q.FAB.
    ''' </summary>
    Private Sub calFAB14(ByVal polterm, ByVal sa)
        ' Resetting first means a failed match leaves 0 rather than the value from an earlier
        ' call.
        Module3.q.FAB = 0
        Dim strConnDB As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        Dim strsql As String = "SELECT FAB" & " from FAB_sach_2007" & " where polterm = ?" & " and safrom <= ?" & " and sato >= ?"
        strConnDB.Open()
        Dim cmd As New OleDbCommand(strsql, strConnDB)
        cmd.Parameters.AddWithValue("@polterm", CDbl(polterm))
        cmd.Parameters.AddWithValue("@safrom", CDbl(sa))
        cmd.Parameters.AddWithValue("@sato", CDbl(sa))
        Dim MyReader As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If MyReader.Read() Then
            Module3.q.FAB = MyReader("FAB")
        End If
        cmd.Dispose()
        cmd = Nothing
        strConnDB.Close()
        strConnDB.Dispose()
        strConnDB = Nothing
    End Sub
    ''' <summary>
    ''' Computes Loanvalue from the sum assured, term, lines and bonus rate, using a surrender-value
    ''' factor looked up by plan group, term and duration lines - 1.
    ''' </summary>
    Private Sub calLoan(ByVal xplan, ByVal xpolterm, ByVal xsa, ByVal lines, ByVal bonus_rate)
        Dim TotalBon As Double
        Dim tsvFactor As Double
        Dim strSql As String = Nothing
        TotalBon = xsa + (xsa * (lines - 1) / xpolterm) + (((bonus_rate * xsa) / 1000) * (lines - 1))
        Dim Mycon As OleDbConnection
        tsvFactor = 0
        Dim EndRunner As OleDbDataReader
        ' When lines is below 3, Loanvalue is 0 and no database lookup is made.
        If lines >= 3 Then
            Mycon = New OleDbConnection(Module3.q.strConnXLDB)
            ' Plan codes match with or without a leading zero. Plans 90/090 read a separate factor
            ' table.
            If xplan = "14" Or xplan = "014" Or xplan = "88" Or xplan = "088" Or xplan = "133" Or xplan = "149" Or xplan = "91" Or xplan = "091" Then
                strSql = "Select SVFactor from SVFactorForEndowment where PolicyTerm=?" & " and Duration=?"
            ElseIf xplan = "90" Or xplan = "090" Then
                strSql = "Select SVFactor from SurrederFactors90 where Term=?" & " and Duration=?"
            End If
            If Mycon.State = ConnectionState.Closed Then
                Mycon.Open()
            End If
            Dim cmd As New OleDbCommand(strSql, Mycon)
            cmd.Parameters.AddWithValue("@term", CDbl(xpolterm))
            cmd.Parameters.AddWithValue("@duration", CDbl(lines - 1))
            EndRunner = cmd.ExecuteReader()
            If Not EndRunner.Read Then
                tsvFactor = 0
            Else
                ' A missing row or a null factor both give a factor of 0, so Loanvalue becomes 0.
                tsvFactor = If(IsDBNull(EndRunner("SVfactor")), 0, Convert.ToDouble(EndRunner("SVFactor")))
            End If
            Loanvalue = TotalBon * tsvFactor / 100 * 0.9
            ' Rounds down to a multiple of 250. With 136000 and factor 30: 136000 * 30 / 100 * 0.9
            ' = 36720, which drops 220 and gives 36500.
            Loanvalue = Loanvalue - (Loanvalue Mod 250)
            Mycon.Close()
            Mycon.Dispose()
            Mycon = Nothing
        Else
            Loanvalue = 0.0
        End If
    End Sub
    ''' <summary>
    ''' Reads the premium rate for plan, age, term and premium-paying term into Module3.q.TPR.
    ''' Unlike calFAB14, it doesn't reset TPR, so a failed match keeps the previous rate.
    ''' </summary>
    Private Sub CalPremium(ByVal plancode, ByVal age, ByVal polterm, ByVal ppt) ''''calculate premium rate
        Dim strConnDB As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        Dim strsql As String = "SELECT Rate" & " from TPrates" & " where planno = ?" & " and age = ?" & " and term = ?" & " and premterm = ?"
        strConnDB.Open()
        Dim cmd As New OleDbCommand(strsql, strConnDB)
        ' CDbl makes "014" and "14" look up the same plan number.
        cmd.Parameters.AddWithValue("@planno", CDbl(plancode))
        cmd.Parameters.AddWithValue("@age", CDbl(age))
        cmd.Parameters.AddWithValue("@term", CDbl(polterm))
        cmd.Parameters.AddWithValue("@premterm", CDbl(ppt))
        Dim MyReader As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If MyReader.Read() Then
            Module3.q.TPR = MyReader("rate")
        End If
        strConnDB.Close()
        strConnDB.Dispose()
        strConnDB = Nothing
        cmd.Dispose()
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Records the clicked row in DR. For the plan column only, it rebuilds the list of plans
    ''' eligible for that row.
    ''' </summary>
    Private Sub DVG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DVG1.CellClick
        DR = DVG1.CurrentRow.Index
        If DVG1.CurrentCell.ColumnIndex = 2 Then
            ReDim planStore(51)
            Dim x As Integer
            x = 0
            For x = 0 To 49
                planStore(x) = ""
            Next
            ' FillPlans fills planStore(0) to planStore(CountForArray - 1); entries from
            ' CountForArray to 49 stay "".
            FillPlans(DR)
            Dim y As Integer
            For y = 0 To CountForArray - 1
                ' Row 0 has no row above and is skipped. On other rows, the plan above is copied
                ' down only if it is among this row's eligible plans.
                If (DR - 1) > -1 Then
                    If planStore(y) = DVG1.Item(2, DR - 1).Value Then
                        DVG1.Item(2, DR).Value = DVG1.Item(2, DR - 1).Value
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Runs the same FAB lookup as calFAB14, but stores the result in the form field DynamicFAB,
    ''' which is 0 when nothing matches.
    ''' </summary>
    Private Sub DynamicFAB14(ByVal polterm, ByVal sa)
        DynamicFAB = 0
        Dim strConnDB As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        Dim strsql As String = "SELECT FAB" & " from FAB_sach_2007" & " where polterm = ?" & " and safrom <= ?" & " and sato >= ?"
        If strConnDB.State = ConnectionState.Closed Then
            strConnDB.Open()
        End If
        Dim cmd As New OleDbCommand(strsql, strConnDB)
        cmd.Parameters.AddWithValue("@polterm", CDbl(polterm))
        cmd.Parameters.AddWithValue("@safrom", CDbl(sa))
        cmd.Parameters.AddWithValue("@sato", CDbl(sa))
        Dim MyReader As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If MyReader.Read() Then
            DynamicFAB = MyReader("FAB")
        End If
        cmd.Dispose()
        cmd = Nothing
        strConnDB.Close()
        strConnDB.Dispose()
        strConnDB = Nothing
    End Sub
    ''' <summary>
    ''' Lists in planStore the plan codes allowed for grid row DR and sets CountForArray to how many
    ''' there are, at most five. Each plan has its own bounds on age, on maxprempay and on maxage.
    ''' </summary>
    Private Sub FillPlans(ByVal DR)
        Dim maxprempay As Integer
        ' Val reads blank or non-numeric text as 0, so an empty age or cell doesn't throw here.
        maxprempay = Val(DVG1.Item(0, DR).Value) - Val(txtAge.Text)
        Dim dupmaxprempay As Integer
        dupmaxprempay = Val(DVG1.Item(0, DR).Value) - Val(txtAge.Text)
        Dim maxage As Integer
        ' maxage always equals the number in column 0 of row DR.
        maxage = Val(txtAge.Text) + dupmaxprempay
        Dim minage As Integer
        minage = Val(txtAge.Text)
        CountForArray = 0
        ' Example: age 30 and column 0 of 60 give maxprempay 30 and maxage 60. That admits 14, 88
        ' and 133, rejects 90 (30 > 25), and admits 149 only if the yearly cash is at least
        ' 120000.
        If minage >= 12 And minage <= 65 Then
            If maxprempay >= 5 And maxprempay <= 55 Then
                If maxage <= 75 Then
                    planStore(CountForArray) = "14"
                    CountForArray = CountForArray + 1
                End If
            End If
        End If
        If minage >= 18 And minage <= 50 Then
            If maxprempay >= 15 And maxprempay <= 30 Then
                If maxage <= 70 Then
                    planStore(CountForArray) = "88"
                    CountForArray = CountForArray + 1
                    planStore(CountForArray) = "133"
                    CountForArray = CountForArray + 1
                End If
            End If
        End If
        If minage >= 18 And minage <= 60 Then
            If maxprempay >= 5 And maxprempay <= 25 Then
                If maxage <= 70 Then
                    planStore(CountForArray) = "90"
                    CountForArray = CountForArray + 1
                End If
            End If
        End If

        If minage >= 18 And minage <= 65 Then
            If maxprempay >= 5 And maxprempay <= 57 Then
                If maxage <= 75 Then
                    ' Plan 149 also needs the amount in txtYlyCashReqd to be at least 120000.
                    If Val(txtYlyCashReqd.Text) >= 120000 Then
                        planStore(CountForArray) = "149"
                        CountForArray = CountForArray + 1
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances ProgressBar1 by one on each call, capped at the grid's row count.
    ''' </summary>
    Private Sub runPB()
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = DVG1.RowCount
        ProgressBar1.Step = 1
        ProgressBar1.PerformStep()
        ' Goes back to 1 on reaching 98, which can only happen when the grid has at least 98 rows.
        If ProgressBar1.Value = 98 Then
            ProgressBar1.Value = 1
        End If
    End Sub
    ''' <summary>
    ''' Empties plansofferedtablewithtermrider, then passes every DVG1 row to buildCompositionTable
    ''' along with the current age.
    ''' </summary>
    Private Sub SaveInPlansOfferedTable()
        Dim sqlstring As String = "delete from plansofferedtablewithtermrider "
        Dim MyConnDb As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        If MyConnDb.State = ConnectionState.Closed Then
            MyConnDb.Open()
        End If
        Dim cmd As New OleDbCommand(sqlstring, MyConnDb)
        ' The delete runs and its connection closes before any row is built, so each call starts
        ' from an empty table.
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        MyConnDb.Close()
        MyConnDb.Dispose()
        MyConnDb = Nothing

        Dim planCode As String = ""
        Dim sumAssured As Double = 0
        Dim spt As Double = 0
        Dim mp As Double = 0
        Dim ppt As Double = 0
        Dim npp As Double = 0
        Dim pt As Double = 0
        Dim ptr As Double = 0
        Dim fv As Double = 0
        Dim ageNext As Double = 0
        Dim age As Integer
        ' Assigning the text to an Integer throws when txtAge is blank or not numeric.
        age = txtAge.Text
        Dim grpType As Integer = 0
        For grpType = 0 To DVG1.RowCount - 1
            ' Every row gets the plan selected in ComboPlans, not a plan from the grid.
            planCode = ComboPlans.Text
            sumAssured = DVG1.Item(2, grpType).Value
            pt = DVG1.Item(3, grpType).Value
            ptr = DVG1.Item(4, grpType).Value
            fv = DVG1.Item(6, grpType).Value
            ageNext = DVG1.Item(7, grpType).Value
            ppt = DVG1.Item(8, grpType).Value
            npp = DVG1.Item(9, grpType).Value
            spt = DVG1.Item(10, grpType).Value
            mp = DVG1.Item(10, grpType).Value
            buildCompositionTable(planCode, sumAssured, pt, ptr, fv, ageNext, ppt, npp, spt, mp, age)
        Next
    End Sub

End Class
