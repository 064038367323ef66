' Projects an agent's future commission income from the form's choices and shows it as yearly
' totals. Load fills the combo boxes with options and defaults. The Calculate button clears the
' Futurecommission table and writes one row per policy-year for each yearly batch of new policies.
' summarise then rebuilds Futurecommsummary by grouping those rows by calyear, and ShowInGrid
' loads that summary into grid D1 and the total box. Each database step opens its own connection
' from Module3.q.strConnAgent, so the order matters: deleterecs before the writes, and summarise
' before ShowInGrid.
Imports System.Data
Imports System.Data.OleDb
Public Class EP
    Private Sub EP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ctr As Integer = 0
        Dim ctr1 As Double
        'POPULATE GROWTH RATE '
        ctr = 0
        ComboGR.Items.Add("0")
        ' Adds 1 through 100 after the "0" entry, so growth rates from 0 to 100 percent can be
        ' picked.
        While ctr < 100
            ctr += 1
            ComboGR.Items.Add(ctr)
        End While
        ComboGR.SelectedText = 0

        'POPULATE FIRST YEAR COMM. RATE'
        ctr1 = 50
        ComboFPCrate.Items.Add("00")
        ' Adds 50, 45, ..., 5, and stops once the value reaches 0. The string result of ToString
        ' is converted back to a number for the subtraction.
        While ctr1 > 0
            ComboFPCrate.Items.Add(Math.Round(ctr1, 2))
            ctr1 = ctr1.ToString() - 5

        End While
        ComboFPCrate.Items.Add("02")
        ComboFPCrate.SelectedText = "35"

        'POPULATE 2nd/3rd Year Comm. Rate'
        ctr1 = 10.5
        Combo23ComRate.Items.Add("00")
        ' Counts down from 10.5 in steps of 0.5, giving 21 entries from 10.5 to 0.5.
        While ctr1 > 0
            Combo23ComRate.Items.Add(Math.Round(ctr1, 2))
            ctr1 = ctr1.ToString() - 0.5

        End While
        ' Resets the counter so the subsequent-year list below runs from 7.5 down to 0.5.
        ctr1 = 7.5
        Combo23ComRate.SelectedText = "7.5"

        'POPULATE  Sub. Year Comm Rate'
        ComboSubYrCommRate.Items.Add("00")
        While ctr1 > 0
            ComboSubYrCommRate.Items.Add(Math.Round(ctr1, 2))
            ctr1 = ctr1.ToString() - 0.5
        End While
        ComboSubYrCommRate.SelectedText = "5"

        'POPULATE Policies Per  year'
        ctr1 = 25
        ComboNoOfPolPerYear.Items.Clear()
        ComboNoOfPolPerYear.Items.Add("12")
        ' The first loop adds 25, 35, ..., 3995 and leaves ctr1 at 4005. The second loop then goes
        ' from 4005 back down to 15, so most values appear twice.
        While ctr1 < 4000
            ComboNoOfPolPerYear.Items.Add(Math.Round(ctr1, 2))
            ctr1 = ctr1.ToString() + 10
        End While
        While ctr1 > 12
            ComboNoOfPolPerYear.Items.Add(Math.Round(ctr1, 2))
            ctr1 = ctr1.ToString() - 10
        End While
        ComboNoOfPolPerYear.SelectedText = "25"

        'POPULATE No. of Years '
        ctr1 = 1
        ' Adds 1 to 59. The test comes after the add, so at least one entry is always added.
        Do
            ComboNoOfWorkingYears.Items.Add(Math.Round(ctr1, 2))
            ctr1 = ctr1.ToString() + 1
        Loop Until ctr1 >= 60
        ComboNoOfWorkingYears.SelectedText = "10"


        'POPULATE Premium Per Policy'
        ctr1 = 10000

        ' Adds premiums from 10000 to 495000 in steps of 5000.
        Do
            ComboAPperPol.Items.Add(Math.Round(ctr1, 2))
            ctr1 += 5000
        Loop Until ctr1 >= 500000
        ComboAPperPol.SelectedText = "15000"

        'POPULATE Policy Term'
        ctr1 = 5
        ' Adds policy terms from 5 to 99 years.
        Do
            ComboAPterm.Items.Add(Math.Round(ctr1, 2))
            ctr1 += 1
        Loop Until ctr1 >= 100
        ComboAPterm.SelectedText = "15"


    End Sub


    Private Sub btnCal_Click(sender As System.Object, e As System.EventArgs) Handles btnCal.Click
        ' Clears the previous run's detail rows, so the summary reflects only this calculation.
        deleterecs()
        Dim xGR As Double
        Dim xStartYear As Integer = Today.Date.Year
        ' The policy term sets how many calendar years each year's batch of policies produces
        ' commission rows.
        Dim APT As Integer = Fix(Math.Round(Val(ComboAPterm.Text)))
        Dim NoofYRS As Integer = Fix(Math.Round(Val(ComboNoOfWorkingYears.Text)))
        Dim APperPol As Double = Val(ComboAPperPol.Text)
        Dim xfyc As Double = 0
        Dim xsyc As Double = 0
        Dim xsubyc As Double = 0
        Dim polperyr As Integer = Fix(Math.Round(Val(ComboNoOfPolPerYear.Text)))
        Dim xpolcount As Integer
        Dim APperYear As Double = APperPol * Val(ComboNoOfPolPerYear.Text)
        ' Starts one year back because the loop increments it before use, so the first batch falls
        ' in the current year.
        Dim YearCtr As Integer = Today.Date.Year - 1

        ' Converts the growth percentage to a fraction, for example 10 becomes 0.1.
        xGR = Val(ComboGR.Text) / 100
        Dim ctr1 As Integer = 0
        While NoofYRS > 0
            NoofYRS -= 1
            Dim innerLoopCounter As Integer = APT

            YearCtr += 1
            Dim innerYear As Integer = YearCtr
            xfyc = Math.Round(APperYear * Val(ComboFPCrate.Text) / 100)
            xsyc = Math.Round(APperYear * Val(Combo23ComRate.Text) / 100)
            xsubyc = Math.Round(APperYear * Val(ComboSubYrCommRate.Text) / 100)
            ' The policy count for batch k (counting from 0) is round(policies per year ×
            ' (1+growth)^k). For example, with 25 policies and 10% growth, batch 2 gives 25 × 1.21
            ' = 30.25, which rounds to 30.
            xpolcount = Fix(Math.Round(CInt(Fix(Math.Round(Val(ComboNoOfPolPerYear.Text)))) * Math.Pow(1 + xGR, ctr1)))
            ctr1 += 1
            ' The batch's annual premium is premium per policy times the batch count. For example,
            ' 15000 × 30 = 450000.
            APperYear = Val(ComboAPperPol.Text) * xpolcount

            ' Commission amounts are the rate percentage of the batch premium. For example, 35% of
            ' 450000 is 157500.
            Dim xfyc1 As Double = Math.Round(APperYear * Val(ComboFPCrate.Text) / 100)
            Dim xsyc1 As Double = Math.Round(APperYear * Val(Combo23ComRate.Text) / 100)
            Dim xsubyc1 As Double = Math.Round(APperYear * Val(ComboSubYrCommRate.Text) / 100)
            Dim innerctr As Integer = 1
            ' Writes one row for each year of the term. The first year gets first-year commission,
            ' years 2–3 get the 2nd/3rd-year rate, and year 4 onward gets the subsequent rate.
            ' With a term of 15, that is 1, 2 and 12 rows.
            While innerLoopCounter > 0
                innerLoopCounter -= 1
                If innerctr = 1 Then
                    writeoutput(innerYear, APperYear, xfyc1, 0, 0, xpolcount)
                ElseIf innerctr > 3 Then
                    writeoutput(innerYear, APperYear, 0, 0, xsubyc1, xpolcount)

                Else
                    writeoutput(innerYear, APperYear, 0, xsyc1, 0, xpolcount)

                End If
                ' Later batches reuse calendar years already written by earlier batches, and
                ' summarise merges these overlapping rows.
                innerYear += 1
                innerctr += 1

            End While
        End While
        'summarise then show everything in grid'
        summarise()
        ShowInGrid()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Opens the SeeClubMemberEntitlement form; this button has no other effect on the
        ' calculation.
        SeeClubMemberEntitlement.Show()
    End Sub
    Private Sub deleterecs()
        ' The always-true condition removes every row in the table.
        Dim strsql As String = "delete from Futurecommission where 1=1"
        Dim dbconnz As New OleDbConnection(Module3.q.strConnAgent)
        If dbconnz.State = ConnectionState.Open Then dbconnz.Close()
        dbconnz.Open()
        Dim cmdz As New OleDbCommand(strsql, dbconnz)
        cmdz.ExecuteNonQuery()
        dbconnz.Close()
    End Sub
    Private Sub ShowInGrid()
        Dim ctr As Integer
        Dim totstd As Double = 0
        ' Starts with two rows and adds one after each record is filled, so row ctr always exists
        ' before it is written.
        D1.RowCount = 2
        ctr = 0
        Dim tempstr As String = "select * from Futurecommsummary order by calyear"
        Dim dbconn1 As New OleDbConnection(Module3.q.strConnAgent)
        If dbconn1.State = ConnectionState.Open Then dbconn1.Close()
        dbconn1.Open()
        Try
        Dim drtemp As OleDbDataReader = New OleDbCommand(tempstr, dbconn1).ExecuteReader
        While drtemp.Read
            D1.Item(0, ctr).Value = drtemp.Item("calyear")
            D1.Item(1, ctr).Value = drtemp.Item("totalpolcount")
            D1.Item(2, ctr).Value = drtemp.Item("ap")
            D1.Item(3, ctr).Value = drtemp.Item("fyc")
            D1.Item(4, ctr).Value = drtemp.Item("syc")
            D1.Item(5, ctr).Value = drtemp.Item("subyc")
            D1.Item(6, ctr).Value = drtemp.Item("totalreceipts")
            ' Sums totalreceipts over all summary years for the grand total shown below the grid.
            totstd += drtemp.Item("totalreceipts")
            D1.RowCount += 1
            ctr += 1
        End While
        Finally
            dbconn1.Close()
        End Try
        txtTotalCommReceived.Text = totstd.ToString
    End Sub

    ''' <summary>
    ''' Groups the detail rows with a control break. Because the rows are read in calyear order,
    ''' sums grow while the year stays the same and are flushed to writesummary when it changes.
    ''' </summary>
    Private Sub summarise()
        Dim LastYear As Integer = 0
        Dim SumAP As Double = 0
        Dim SumFYC As Double = 0
        Dim SumSYC As Double = 0
        Dim SumSubYC As Double = 0
        Dim sumpolcount As Integer = 0
        Dim totalreceipts As Double = 0
        ' Empties the summary table first, so each run writes fresh yearly totals.
        Dim tempstr As String = "delete from Futurecommsummary where 1=1"
        Dim dbconn1 As New OleDbConnection(Module3.q.strConnAgent)
        If dbconn1.State = ConnectionState.Open Then dbconn1.Close()
        dbconn1.Open()
        Dim cmd As New OleDbCommand(tempstr, dbconn1)
        cmd.ExecuteNonQuery()
        dbconn1.Close()

        'read back strsql'
        tempstr = "select * from futurecommission order by calyear"

        If dbconn1.State = ConnectionState.Open Then dbconn1.Close()
        dbconn1.Open()
        Dim dr1 As OleDbDataReader = New OleDbCommand(tempstr, dbconn1).ExecuteReader
        While dr1.Read
            ' LastYear = 0 marks that no row has been read yet, so the first row starts the first
            ' group.
            If LastYear = 0 Then
                LastYear = dr1.Item("calyear")
                SumAP += dr1.Item("AP")
                SumFYC += dr1.Item("FYC")
                SumSYC += dr1.Item("syc")
                SumSubYC += dr1.Item("SubYC")
                sumpolcount += dr1.Item("polcount")
            Else
                If LastYear = dr1.Item("calyear") Then
                    SumAP += dr1.Item("AP")
                    SumFYC += dr1.Item("FYC")
                    SumSYC += dr1.Item("syc")
                    SumSubYC += dr1.Item("SubYC")
                    sumpolcount += dr1.Item("polcount")

                Else
                    ' Receipts count only the three commission kinds; premium (AP) is not added.
                    totalreceipts = SumFYC + SumSYC + SumSubYC
                    writesummary(LastYear, SumAP, SumFYC, SumSYC, SumSubYC, totalreceipts, sumpolcount)
                    LastYear = dr1.Item("calyear")
                    ' Starts the next group's sums from the current row rather than adding to it.
                    SumAP = dr1.Item("AP")
                    SumFYC = dr1.Item("FYC")
                    SumSYC = dr1.Item("syc")
                    SumSubYC = dr1.Item("SubYC")
                    sumpolcount = dr1.Item("polcount")
                End If
            End If
        End While
        dr1.Close()
        dbconn1.Close()
        'write out last year'
        totalreceipts = SumFYC + SumSYC + SumSubYC
        writesummary(LastYear, SumAP, SumFYC, SumSYC, SumSubYC, totalreceipts, sumpolcount)
    End Sub
    ''' <summary>
    ''' The parameters are untyped, so AddWithValue takes each value's runtime type.
    ''' </summary>
    Private Sub writeoutput(ByVal YearCtr, ByVal xap, ByVal xFYC, ByVal xSYC, ByVal xsubYC, ByVal xpolcount)
        Dim strsql As String = "insert into Futurecommission (calyear, ap, fyc, syc, subyc, polcount) values("
        strsql += "?,?,?,?,?,?)"
        Dim dbconnz As New OleDbConnection(Module3.q.strConnAgent)
        If dbconnz.State = ConnectionState.Open Then dbconnz.Close()
        dbconnz.Open()
        Dim cmdz As New OleDbCommand(strsql, dbconnz)
        ' OleDb binds "?" placeholders by position, not by name, so these calls must stay in the
        ' same order as the column list.
        cmdz.Parameters.AddWithValue("@calyear", YearCtr)
        cmdz.Parameters.AddWithValue("@ap", xap)
        cmdz.Parameters.AddWithValue("@fyc", xFYC)
        cmdz.Parameters.AddWithValue("@syc", xSYC)
        cmdz.Parameters.AddWithValue("@subyc", xsubYC)
        cmdz.Parameters.AddWithValue("@polcount", xpolcount)
        cmdz.ExecuteNonQuery()
        dbconnz.Close()
    End Sub
    ''' <summary>
    ''' Writes one yearly total row. Its seven parameters are bound by position in the same order as
    ''' the insert's column list.
    ''' </summary>
    Private Sub writesummary(ByVal lastyear, ByVal SumAP, ByVal SumFYC, ByVal SumSYC, ByVal SumSubYC, ByVal totalreceipts, ByVal sumpolcount)
        Dim strsql As String = "insert into Futurecommsummary (calyear, ap, fyc, syc, subyc, totalreceipts, Totalpolcount) values("
        strsql += "?,?,?,?,?,?,?)"
        Dim dbconnz As New OleDbConnection(Module3.q.strConnAgent)
        If dbconnz.State = ConnectionState.Open Then dbconnz.Close()
        dbconnz.Open()
        Dim cmdz As New OleDbCommand(strsql, dbconnz)
        cmdz.Parameters.AddWithValue("@calyear", lastyear)
        cmdz.Parameters.AddWithValue("@ap", SumAP)
        cmdz.Parameters.AddWithValue("@fyc", SumFYC)
        cmdz.Parameters.AddWithValue("@syc", SumSYC)
        cmdz.Parameters.AddWithValue("@subyc", SumSubYC)
        cmdz.Parameters.AddWithValue("@totalreceipts", totalreceipts)
        cmdz.Parameters.AddWithValue("@Totalpolcount", sumpolcount)
        cmdz.ExecuteNonQuery()
        dbconnz.Close()
    End Sub

End Class
