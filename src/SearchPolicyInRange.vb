' Lists one agency's policies whose commencement date falls in a chosen range and whose premium
' mode is among the ticked modes, filling the rows of DV and writing the count, premium total and
' sum assured total to text boxes. btnSearch_Click and showdata share one pipeline: refuse when no
' mode is ticked, count the agency's policies, build a WHERE prefix that excludes unticked modes,
' read the rows, skip blank dates, keep the rows FromToDate accepts, and add them to DV. showdata
' also applies a sort order and runs whenever one of the six sort options changes. Button2_Click
' then prints the rows through Test, in a column layout picked by the same sort options and using
' the totals the last search wrote.
Imports Perfect_Agent_Plus.Common
Imports Perfect_Agent_Plus.PerFectNew

Public Class SearchPolicyInRange

    Dim DR As Integer
    Dim DDfrom As String
    Dim MMfrom As String
    Dim YYYYfrom As String

    Dim DDto As String
    Dim MMto As String
    Dim YYYYto As String

    Dim docDD As String
    Dim docDD1 As String
    Dim docMM1 As String

    Dim FupDD1 As String
    Dim FupMM1 As String


    Dim docMM As String
    Dim docYYYY As String

    Dim TPolicies As Integer
    Dim Tsa As Double
    ''' <summary>
    ''' Prepares the form: fills the agency combo when CountAgency reports any entries, and sets the
    ''' date range to the current calendar month.
    ''' </summary>
    Private Sub SearchPolicyInRange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When CountAgency returns zero, ComboAgencyCode is left unfilled, so a search passes
        ' whatever text the combo holds and finds no rows.
        If CountAgency() = 0 Then
        Else
            Call FillAgeents(ComboAgencyCode)
        End If

        Dim dFrom As String
        ' The first and last day of the current month, in the machine's short date format, which
        ' the pickers parse.
        dFrom = CStr(New Date(Today.Year, Today.Month, 1))
        DateFrom.Text = dFrom
        DateTo.Text = CStr(New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month)))

        ' All five mode boxes start ticked, so the first search excludes no mode and the
        ' empty-selection guard in the search methods does not trip.
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True

    End Sub

    ''' <summary>
    ''' Runs the search for the agency and date range, always ordered by commencement date,
    ''' whichever sort option is ticked.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' A failing statement jumps to SearchError, which reports the error instead of writing
        ' the totals.
        On Error GoTo SearchError

        ' With every mode unticked the WHERE prefix would exclude all five modes, so the search
        ' stops here instead.
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
            MsgBox("Please Select Mode..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        Dim ConCustomer As New Data.OleDb.OleDbConnection(u.strConnAgent)
        Dim docDOC As String
        Dim CommandCustomer As Data.OleDb.OleDbDataAdapter
        Dim dsCustomer As Data.DataSet
        Dim tabCustomer As DataTable

        dsCustomer = New Data.DataSet
        tabCustomer = New DataTable

        CommandCustomer = New Data.OleDb.OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", ConCustomer)
        CommandCustomer.Fill(dsCustomer, "Customermaster")
        tabCustomer = dsCustomer.Tables("Customermaster")

        Dim ConPolicyCount As Data.OleDb.OleDbConnection
        Dim CommandPolicyCount As Data.OleDb.OleDbCommand
        Dim RDRPolicyCount As Data.OleDb.OleDbDataReader
        Dim sbPolicyCount As String

        Dim CountPolicy As Integer
        CountPolicy = 0

        ' Counts the agency's policies before the full read. With none, the method returns before
        ' DV is cleared and before the totals are written, so the previous results stay on screen.
        sbPolicyCount = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        ConPolicyCount = New Data.OleDb.OleDbConnection(u.strConnAgent)
        If ConPolicyCount.State = ConnectionState.Closed Then
            ConPolicyCount.Open()
        End If
        CommandPolicyCount = New Data.OleDb.OleDbCommand(sbPolicyCount, ConPolicyCount)
        CommandPolicyCount.Parameters.AddWithValue("AgencyCode", ComboAgencyCode.Text)
        RDRPolicyCount = CommandPolicyCount.ExecuteReader

        While RDRPolicyCount.Read

            ' count(*) yields a single row, so this loop sets CountPolicy once.
            CountPolicy = RDRPolicyCount(0)

        End While


        ConPolicyCount.Close()
        ConPolicyCount.Dispose()
        ConPolicyCount = Nothing

        If CountPolicy = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Dim sbPolicy, sbMode As String

        ' The rows are cleared only after the count check has passed, so every later path rebuilds
        ' DV from scratch.
        DV.Rows.Clear()
        Dim dtCusDetail As New DataTable
        ' CusDetail fills dtCusDetail once per search, and each matched policy is then looked up
        ' in it by PolCode through CusDetailsFull.
        Call CusDetail(dtCusDetail)

        Dim MyArr() As String

        Dim NoPolicies As Integer = 0
        Dim Premium As Integer = 0
        Dim Temp As Integer = 0

        Dim TotalSA As Integer = 0

        ' Each unticked box adds one exclusion ending in "And ", so the prefix joins straight onto
        ' the agency condition. For example, with CheckBox2 and CheckBox5 unticked it becomes "NOT
        ' mid(Mode,1,1)='H' And NOT mid(Mode,1,1)='S' And ". With all boxes ticked it stays empty.
        sbMode = ""
        If Not CheckBox1.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='Y' And "
        End If
        If Not CheckBox2.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='H' And "
        End If
        If Not CheckBox3.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='Q' And "
        End If
        If Not CheckBox4.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='M' And "
        End If
        If Not CheckBox5.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='S' And "
        End If


        ' DOC is text in dd/mm/yyyy form, so it is rearranged to yyyymmdd before sorting. For
        ' example, 05/03/2021 sorts as 20210305, which puts a plain text sort in calendar order
        ' rather than day-first order.
        sbPolicy = "Select * from  NewPolicyMaster where " & sbMode & " AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim ConPolicy As New Data.OleDb.OleDbConnection(u.strConnAgent)


        If ConPolicy.State = ConnectionState.Closed Then
            ConPolicy.Open()

        End If
        Dim CommandPolicy As New Data.OleDb.OleDbCommand(sbPolicy, ConPolicy)
        ' OleDb binds ? placeholders by position, not by name, and the one placeholder here takes
        ' the combo's text.
        CommandPolicy.Parameters.AddWithValue("AgencyCode", ComboAgencyCode.Text)

        Dim RDRPolicy As Data.OleDb.OleDbDataReader
        RDRPolicy = CommandPolicy.ExecuteReader

        While RDRPolicy.Read

            docDOC = RDRPolicy("DOC") ' Policy Date
            ' Rows with the all-zero date are skipped before the range test and are left out of
            ' both the row count and the totals.
            If docDOC = "00/00/0000" Then
                Continue While
            End If
            ' FromToDate gets the two picker texts and the row's DOC text, and only rows it
            ' accepts are counted and shown.
            If FromToDate(DateFrom.Text, DateTo.Text, docDOC) = True Then
                NoPolicies = NoPolicies + 1
                ' Totals are Integer. CInt rounds fractions to the nearest even whole number (2.5
                ' becomes 2), and a sum past 2,147,483,647 raises an overflow, which jumps to
                ' SearchError.
                Premium = Premium + CInt(RDRPolicy("Premium"))

                TotalSA = TotalSA + CInt(RDRPolicy("SumAssured"))

                ' Index 16 of the returned array fills the birth-date column and index 6 fills the
                ' maturity-date column.
                MyArr = CusDetailsFull(dtCusDetail, RDRPolicy("PolCode"))

                Dim pol, Name, DOC, DOB, SumAssured, PlanTermPpt, Ppremium, Mode, FUP, DOM, MatDate, Mobile As String
                pol = RDRPolicy("PolicyNumber")
                ' Names are cut to their first 20 characters for display.
                Name = Mid(RDRPolicy("CusName"), 1, 20)
                DOC = RDRPolicy("DOC")

                DOB = MyArr(16)
                SumAssured = RDRPolicy("SumAssured")
                ' Joins three fields with dots. For example, plan 814, term 20 and PPT 20 become
                ' "814.20.20".
                PlanTermPpt = RDRPolicy("PlanCode") & "." & RDRPolicy("Term") & "." & RDRPolicy("PPT")
                Ppremium = RDRPolicy("Premium")
                Mode = RDRPolicy("Mode")
                FUP = RDRPolicy("FUP")
                DOM = RDRPolicy("DOM")
                MatDate = MyArr(6)
                ' Despite its name, this variable carries the agency code into the last column.
                Mobile = RDRPolicy("AgencyCode")


                ' The twelve values land in positions 0 to 11: policy, name, DOC, DOB, sum
                ' assured, plan.term.ppt, premium, mode, FUP, DOM, MatDate, agency.
                ' Button2_Click's DataOrder arrays refer to these positions.
                DV.Rows.Add(pol, Name, DOC, DOB, SumAssured, PlanTermPpt, Ppremium, Mode, FUP, DOM, MatDate, Mobile)

            End If
        End While


        ' A run with no match in range still falls through, so zeros are written to all three
        ' totals.
        If NoPolicies = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
        Else

        End If
        ' Button2_Click reads txtNoOfPolicies later to decide whether there is anything to print
        ' and how many rows to pass.
        txtNoOfPolicies.Text = NoPolicies
        txtPremium.Text = Premium
        txtSumAssured.Text = TotalSA
        ConPolicy.Close()
        Exit Sub
SearchError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, u.strCompany)
        ' ConPolicy is Nothing when the error arose before its declaration ran, so it is tested
        ' before being closed.
        If ConPolicy IsNot Nothing Then ConPolicy.Close()

    End Sub
    ''' <summary>
    ''' Repeats the btnSearch_Click pipeline but adds an ORDER BY taken from the six sort options,
    ''' so the rows of DV match the print layout Button2_Click chooses.
    ''' </summary>
    Private Sub showdata()
        On Error GoTo ShowError

        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
            MsgBox("Please Select Mode..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        Dim ConCustomer As New Data.OleDb.OleDbConnection(u.strConnAgent)
        Dim docDOC As String
        Dim CommandCustomer As Data.OleDb.OleDbDataAdapter
        Dim dsCustomer As Data.DataSet
        Dim tabCustomer As DataTable

        dsCustomer = New Data.DataSet
        tabCustomer = New DataTable

        CommandCustomer = New Data.OleDb.OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", ConCustomer)
        CommandCustomer.Fill(dsCustomer, "Customermaster")
        tabCustomer = dsCustomer.Tables("Customermaster")

        Dim ConPolicyCount As Data.OleDb.OleDbConnection
        Dim CommandPolicyCount As Data.OleDb.OleDbCommand
        Dim RDRPolicyCount As Data.OleDb.OleDbDataReader
        Dim sbPolicyCount As String

        Dim CountPolicy As Integer
        CountPolicy = 0

        sbPolicyCount = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        ConPolicyCount = New Data.OleDb.OleDbConnection(u.strConnAgent)
        If ConPolicyCount.State = ConnectionState.Closed Then
            ConPolicyCount.Open()
        End If
        CommandPolicyCount = New Data.OleDb.OleDbCommand(sbPolicyCount, ConPolicyCount)
        CommandPolicyCount.Parameters.AddWithValue("AgencyCode", ComboAgencyCode.Text)
        RDRPolicyCount = CommandPolicyCount.ExecuteReader

        While RDRPolicyCount.Read

            CountPolicy = RDRPolicyCount(0)

        End While


        ConPolicyCount.Close()
        ConPolicyCount.Dispose()
        ConPolicyCount = Nothing

        If CountPolicy = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Dim sbPolicy, sbMode, sbOrder As String

        DV.Rows.Clear()

        Dim dtCusDetail As New DataTable
        Call CusDetail(dtCusDetail)

        Dim MyArr() As String

        Dim NoPolicies As Integer = 0
        Dim Premium As Integer = 0
        Dim Temp As Integer = 0

        Dim TotalSA As Integer = 0

        sbOrder = ""
        sbMode = ""


        ' The checks run in sequence and each one overwrites sbOrder. If several options are
        ' checked, the last one checked in this sequence wins; if none is checked, no ORDER BY is
        ' added and the rows come back unsorted.
        If namewise.Checked = True Then
            sbOrder = " order by CusName asc"
        End If
        If fupwise.Checked = True Then
            ' FUP is rearranged from dd/mm/yyyy to yyyymmdd, the same way as DOC, so it sorts in
            ' calendar order.
            sbOrder = " order by mid(FUP,7,4)&mid(FUP,4,2)&mid(FUP,1,2) asc"
        End If
        If policywise.Checked = True Then
            sbOrder = " order by PolicyNumber asc"
        End If
        If docwise.Checked = True Then
            sbOrder = " order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        End If
        If sawise.Checked = True Then
            sbOrder = " order by SumAssured asc"
        End If
        If premiumwise.Checked = True Then
            sbOrder = " order by Premium  asc"
        End If

        ' These are the same mode exclusions as in btnSearch_Click.
        If Not CheckBox1.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='Y' And "
        End If
        If Not CheckBox2.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='H' And "
        End If
        If Not CheckBox3.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='Q' And "
        End If
        If Not CheckBox4.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='M' And "
        End If
        If Not CheckBox5.Checked Then
            sbMode = sbMode & "NOT mid(Mode,1,1)='S' And "
        End If


        ' For example, with every mode ticked and name order chosen, the query reads "Select *
        ' from  NewPolicyMaster where  AgencyCode=? order by CusName asc".
        sbPolicy = "Select * from  NewPolicyMaster where " & sbMode & " AgencyCode=?" & sbOrder
        Dim ConPolicy As New Data.OleDb.OleDbConnection(u.strConnAgent)


        If ConPolicy.State = ConnectionState.Closed Then
            ConPolicy.Open()

        End If
        Dim CommandPolicy As New Data.OleDb.OleDbCommand(sbPolicy, ConPolicy)
        CommandPolicy.Parameters.AddWithValue("AgencyCode", ComboAgencyCode.Text)

        Dim RDRPolicy As Data.OleDb.OleDbDataReader
        RDRPolicy = CommandPolicy.ExecuteReader

        While RDRPolicy.Read

            docDOC = RDRPolicy("DOC") ' Policy Date
            If docDOC = "00/00/0000" Then
                Continue While
            End If
            If FromToDate(DateFrom.Text, DateTo.Text, docDOC) = True Then
                NoPolicies = NoPolicies + 1
                ' These are the same Integer totals as in the search button, with the same
                ' rounding and overflow behaviour.
                Premium = Premium + CInt(RDRPolicy("Premium"))
                TotalSA = TotalSA + CInt(RDRPolicy("SumAssured"))

                MyArr = CusDetailsFull(dtCusDetail, RDRPolicy("PolCode"))

                Dim pol, Name, DOC, DOB, SumAssured, PlanTermPpt, Ppremium, Mode, FUP, DOM, MatDate, Mobile As String
                pol = RDRPolicy("PolicyNumber")
                Name = Mid(RDRPolicy("CusName"), 1, 20)
                DOC = RDRPolicy("DOC")

                DOB = MyArr(16)
                SumAssured = RDRPolicy("SumAssured")
                PlanTermPpt = RDRPolicy("PlanCode") & "." & RDRPolicy("Term") & "." & RDRPolicy("PPT")
                Ppremium = RDRPolicy("Premium")
                Mode = RDRPolicy("Mode")
                FUP = RDRPolicy("FUP")
                DOM = RDRPolicy("DOM")
                MatDate = MyArr(6)
                Mobile = RDRPolicy("AgencyCode")

                ' This uses the same twelve-position row layout that Button2_Click's DataOrder
                ' values index into.
                DV.Rows.Add(pol, Name, DOC, DOB, SumAssured, PlanTermPpt, Ppremium, Mode, FUP, DOM, MatDate, Mobile)

            End If
        End While


        If NoPolicies = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
        Else

        End If
        txtNoOfPolicies.Text = NoPolicies
        txtPremium.Text = Premium
        txtSumAssured.Text = TotalSA
        ConPolicy.Close()
        Exit Sub
' Reports the error text, and the totals stay as they were before the failed run.
ShowError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, u.strCompany)
        If ConPolicy IsNot Nothing Then ConPolicy.Close()
    End Sub
    ''' <summary>
    ''' Sets Report_DOC on u and clears the other three Report_ flags. Nothing else on this form
    ''' reads them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        u.Report_DOC = True
        u.Report_Location = False
        u.Report_Name = False
        u.Report_Normal = False
    End Sub

    ''' <summary>
    ''' Prints the rows already in DV. Each sort option has its own layout, set by four arrays:
    ''' DataOrder lists which DV positions appear, in column order; DataWidth holds ten rising
    ''' values from 50 to 700; HeaderName labels the columns; and SubHead carries the sum assured
    ''' total.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SelectMode As String
        ' The subtitle is the two picker texts in parentheses, joined by " - ".
        SelectMode = "( " & DateFrom.Text & " - " & DateTo.Text & " )"




        Dim DataOrder() As Integer
        Dim DataWidth() As Integer
        Dim colWidth() As Integer
        Dim TotalCol As Integer
        Dim RowHeight As Integer
        Dim HeaderName() As String
        Dim SubHead() As String

        ' The guard reads the count box the last search wrote. Before any search, or after one
        ' that matched nothing, printing stops here.
        If txtNoOfPolicies.Text = "" Or txtNoOfPolicies.Text = "0" Then
            MsgBox("No Polocies Found")
            Exit Sub
        Else
            ' Each sort option has its own independent If. If none is checked nothing is printed,
            ' and if several are checked each prints in turn.
            If namewise.Checked = True Then
                DataOrder = New Integer(9) {}
                ' Name-first layout: position 1 (name), then 0 (policy), 2 (DOC) and 8 (FUP).
                ' Positions 3 (DOB) and 10 (MatDate) are left out of this and every other layout.
                DataOrder(0) = 1
                DataOrder(1) = 0
                DataOrder(2) = 2
                DataOrder(3) = 8
                DataOrder(4) = 5
                DataOrder(5) = 4
                DataOrder(6) = 6
                DataOrder(7) = 7
                DataOrder(8) = 9
                DataOrder(9) = 11


                ' In this branch colWidth holds the rising values. In the other branches the same
                ' variable holds the column order, so only the arrays passed as DataOrder and
                ' DataWidth matter.
                colWidth = New Integer(9) {}
                colWidth(0) = 50
                colWidth(1) = 230
                colWidth(2) = 280
                colWidth(3) = 330
                colWidth(4) = 380
                colWidth(5) = 460
                colWidth(6) = 530
                colWidth(7) = 570
                colWidth(8) = 630
                colWidth(9) = 700




                DataWidth = colWidth
                RowHeight = 70
                TotalCol = 25


                HeaderName = New String(9) {}
                HeaderName(0) = "Policy Holder Name"
                HeaderName(1) = "Policy No."
                HeaderName(2) = "D.O.C."
                HeaderName(3) = "F.U.P."
                HeaderName(4) = "Plan/Term/PPT"
                HeaderName(5) = "Sum Assured"
                HeaderName(6) = "Premium"
                HeaderName(7) = "Mode"
                HeaderName(8) = "Maturity Date"
                HeaderName(9) = "Agency Code"

                ' SubHead has 13 entries, but only index 3, the label, and index 5, the sum
                ' assured total from the text box, are filled.
                SubHead = New String(12) {}
                SubHead(0) = ""
                SubHead(1) = ""
                SubHead(2) = ""
                SubHead(3) = "Total Sum Assured"
                SubHead(4) = ""
                SubHead(5) = txtSumAssured.Text
                SubHead(6) = ""
                SubHead(7) = ""
                SubHead(8) = ""
                SubHead(9) = ""
                SubHead(10) = ""
                SubHead(11) = ""
                SubHead(12) = ""


                ' The 10 passed here matches the ten entries in DataOrder, DataWidth and
                ' HeaderName. Val turns the count text into a number, and an empty string never
                ' reaches this call because of the guard above.
                Call Test(DV, Val(txtNoOfPolicies.Text), 10, DataOrder, DataWidth, RowHeight, TotalCol, HeaderName, "Policy Register", SelectMode, SubHead)
            End If

            If fupwise.Checked = True Then
                colWidth = New Integer(9) {}
                ' FUP-first layout: position 8, then policy, name and DOC, followed by the same
                ' tail as the name layout.
                colWidth(0) = 8
                colWidth(1) = 0
                colWidth(2) = 1
                colWidth(3) = 2
                colWidth(4) = 5
                colWidth(5) = 4
                colWidth(6) = 6
                colWidth(7) = 7
                colWidth(8) = 9
                colWidth(9) = 11

                DataOrder = colWidth
                DataWidth = New Integer(9) {}
                DataWidth(0) = 50
                DataWidth(1) = 110
                DataWidth(2) = 170
                DataWidth(3) = 330
                DataWidth(4) = 380
                DataWidth(5) = 460
                DataWidth(6) = 530
                DataWidth(7) = 570
                DataWidth(8) = 630
                DataWidth(9) = 700

                RowHeight = 70
                TotalCol = 25


                HeaderName = New String(9) {}
                HeaderName(0) = "F.U.P."
                HeaderName(1) = "Policy No."
                HeaderName(2) = "Policy Holder Name"
                HeaderName(3) = "D.O.C."
                HeaderName(4) = "Plan/Term/PPT"
                HeaderName(5) = "Sum Assured"
                HeaderName(6) = "Premium"
                HeaderName(7) = "Mode"
                HeaderName(8) = "Maturity Date"
                HeaderName(9) = "Agency Code"


                SubHead = New String(12) {}
                SubHead(0) = ""
                SubHead(1) = ""
                SubHead(2) = ""
                SubHead(3) = "Total Sum Assured"
                SubHead(4) = ""
                SubHead(5) = txtSumAssured.Text
                SubHead(6) = ""
                SubHead(7) = ""
                SubHead(8) = ""
                SubHead(9) = ""
                SubHead(10) = ""
                SubHead(11) = ""
                SubHead(12) = ""

                Call Test(DV, Val(txtNoOfPolicies.Text), 10, DataOrder, DataWidth, RowHeight, TotalCol, HeaderName, "Policy Register", SelectMode, SubHead)
            End If
            If policywise.Checked = True Then


                colWidth = New Integer(9) {}
                ' Policy-first layout keeps DV's own order for the first three positions and then
                ' adds FUP.
                colWidth(0) = 0
                colWidth(1) = 1
                colWidth(2) = 2
                colWidth(3) = 8
                colWidth(4) = 5
                colWidth(5) = 4
                colWidth(6) = 6
                colWidth(7) = 7
                colWidth(8) = 9
                colWidth(9) = 11

                DataOrder = colWidth
                DataWidth = New Integer(9) {}
                DataWidth(0) = 50
                DataWidth(1) = 110
                DataWidth(2) = 280

                DataWidth(3) = 330
                DataWidth(4) = 380
                DataWidth(5) = 460
                DataWidth(6) = 530
                DataWidth(7) = 570
                DataWidth(8) = 630
                DataWidth(9) = 700

                RowHeight = 70
                TotalCol = 25


                HeaderName = New String(9) {}
                HeaderName(0) = "Policy No."
                HeaderName(1) = "Policy Holder Name"
                HeaderName(2) = "D.O.C."
                HeaderName(3) = "F.U.P."
                HeaderName(4) = "Plan/Term/PPT"
                HeaderName(5) = "Sum Assured"
                HeaderName(6) = "Premium"
                HeaderName(7) = "Mode"
                HeaderName(8) = "Maturity Date"
                HeaderName(9) = "Agency Code"

                SubHead = New String(12) {}
                SubHead(0) = ""
                SubHead(1) = ""
                SubHead(2) = ""
                SubHead(3) = "Total Sum Assured"
                SubHead(4) = ""
                SubHead(5) = txtSumAssured.Text
                SubHead(6) = ""
                SubHead(7) = ""
                SubHead(8) = ""
                SubHead(9) = ""
                SubHead(10) = ""
                SubHead(11) = ""
                SubHead(12) = ""
                Call Test(DV, Val(txtNoOfPolicies.Text), 10, DataOrder, DataWidth, RowHeight, TotalCol, HeaderName, "Policy Register", SelectMode, SubHead)

            End If
            If docwise.Checked = True Then


                colWidth = New Integer(9) {}
                ' DOC-first layout: position 2, then policy, name and FUP.
                colWidth(0) = 2
                colWidth(1) = 0
                colWidth(2) = 1
                colWidth(3) = 8
                colWidth(4) = 5
                colWidth(5) = 4
                colWidth(6) = 6
                colWidth(7) = 7
                colWidth(8) = 9
                colWidth(9) = 11

                DataOrder = colWidth
                DataWidth = New Integer(9) {}
                DataWidth(0) = 50
                DataWidth(1) = 110
                DataWidth(2) = 170
                DataWidth(3) = 330
                DataWidth(4) = 380
                DataWidth(5) = 460
                DataWidth(6) = 530
                DataWidth(7) = 570
                DataWidth(8) = 630
                DataWidth(9) = 700
                RowHeight = 70
                TotalCol = 25


                HeaderName = New String(9) {}
                HeaderName(0) = "D.O.C."
                HeaderName(1) = "Policy No."
                HeaderName(2) = "Policy Holder Name"
                HeaderName(3) = "F.U.P."
                HeaderName(4) = "Plan/Term/PPT"
                HeaderName(5) = "Sum Assured"
                HeaderName(6) = "Premium"
                HeaderName(7) = "Mode"
                HeaderName(8) = "Maturity Date"
                HeaderName(9) = "Agency Code"

                SubHead = New String(12) {}
                SubHead(0) = ""
                SubHead(1) = ""
                SubHead(2) = ""
                SubHead(3) = "Total Sum Assured"
                SubHead(4) = ""
                SubHead(5) = txtSumAssured.Text
                SubHead(6) = ""
                SubHead(7) = ""
                SubHead(8) = ""
                SubHead(9) = ""
                SubHead(10) = ""
                SubHead(11) = ""
                SubHead(12) = ""


                Call Test(DV, Val(txtNoOfPolicies.Text), 10, DataOrder, DataWidth, RowHeight, TotalCol, HeaderName, "Policy Register", SelectMode, SubHead)
            End If


            If sawise.Checked = True Then
                colWidth = New Integer(9) {}
                ' Sum-assured-first layout moves position 4 to the front, so FUP comes before
                ' plan.term.ppt and premium follows it.
                colWidth(0) = 4
                colWidth(1) = 0
                colWidth(2) = 1
                colWidth(3) = 2
                colWidth(4) = 8
                colWidth(5) = 5
                colWidth(6) = 6
                colWidth(7) = 7
                colWidth(8) = 9
                colWidth(9) = 11

                DataOrder = colWidth
                DataWidth = New Integer(9) {}
                DataWidth(0) = 50
                DataWidth(1) = 110
                DataWidth(2) = 170
                DataWidth(3) = 330
                DataWidth(4) = 380
                DataWidth(5) = 460
                DataWidth(6) = 530
                DataWidth(7) = 570
                DataWidth(8) = 630
                DataWidth(9) = 700


                RowHeight = 70
                TotalCol = 25


                HeaderName = New String(9) {}
                HeaderName(0) = "Sum Assured"
                HeaderName(1) = "Policy No."
                HeaderName(2) = "Policy Holder Name"
                HeaderName(3) = "D.O.C."
                HeaderName(4) = "F.U.P."
                HeaderName(5) = "Plan/Term/PPT"
                HeaderName(6) = "Premium"
                HeaderName(7) = "Mode"
                HeaderName(8) = "Maturity Date"
                HeaderName(9) = "Agency Code"

                SubHead = New String(12) {}
                SubHead(0) = ""
                SubHead(1) = ""
                SubHead(2) = ""
                SubHead(3) = "Total Sum Assured"
                SubHead(4) = ""
                SubHead(5) = txtSumAssured.Text
                SubHead(6) = ""
                SubHead(7) = ""
                SubHead(8) = ""
                SubHead(9) = ""
                SubHead(10) = ""
                SubHead(11) = ""
                SubHead(12) = ""

                Call Test(DV, Val(txtNoOfPolicies.Text), 10, DataOrder, DataWidth, RowHeight, TotalCol, HeaderName, "Policy Register", SelectMode, SubHead)
            End If
            If premiumwise.Checked = True Then
                colWidth = New Integer(9) {}
                ' Premium-first layout moves position 6 to the front and puts sum assured after
                ' plan.term.ppt.
                colWidth(0) = 6
                colWidth(1) = 0
                colWidth(2) = 1
                colWidth(3) = 2
                colWidth(4) = 8
                colWidth(5) = 5
                colWidth(6) = 4
                colWidth(7) = 7
                colWidth(8) = 9
                colWidth(9) = 11

                DataOrder = colWidth
                DataWidth = New Integer(9) {}
                DataWidth(0) = 50
                DataWidth(1) = 110
                DataWidth(2) = 170
                DataWidth(3) = 330
                DataWidth(4) = 380
                ' Only this layout uses 440 and 510 for entries 5 and 6, where the others use 460
                ' and 530.
                DataWidth(5) = 440
                DataWidth(6) = 510
                DataWidth(7) = 570
                DataWidth(8) = 630
                DataWidth(9) = 700

                RowHeight = 70
                TotalCol = 25


                HeaderName = New String(9) {}
                HeaderName(0) = "Premium"
                HeaderName(1) = "Policy No."
                HeaderName(2) = "Policy Holder Name"
                HeaderName(3) = "D.O.C."
                HeaderName(4) = "F.U.P."
                HeaderName(5) = "Plan/Term/PPT"
                HeaderName(6) = "Sum Assured"
                HeaderName(7) = "Mode"
                HeaderName(8) = "Maturity Date"
                HeaderName(9) = "Agency Code"

                SubHead = New String(12) {}
                SubHead(0) = ""
                SubHead(1) = ""
                SubHead(2) = ""
                SubHead(3) = "Total Sum Assured"
                SubHead(4) = ""
                SubHead(5) = txtSumAssured.Text
                SubHead(6) = ""
                SubHead(7) = ""
                SubHead(8) = ""
                SubHead(9) = ""
                SubHead(10) = ""
                SubHead(11) = ""
                SubHead(12) = ""
                Call Test(DV, Val(txtNoOfPolicies.Text), 10, DataOrder, DataWidth, RowHeight, TotalCol, HeaderName, "Policy Register", SelectMode, SubHead)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Each of the six sort handlers reruns the whole search. CheckedChanged fires on unchecking as
    ''' well as checking, so if checking one option clears another, a single switch runs showdata
    ''' twice.
    ''' </summary>
    Private Sub fupwise_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles fupwise.CheckedChanged
        Call showdata()
    End Sub

    ''' <summary>
    ''' This rerun lists the rows sorted by name.
    ''' </summary>
    Private Sub namewise_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles namewise.CheckedChanged
        Call showdata()
    End Sub

    ''' <summary>
    ''' This rerun lists the rows sorted by policy number.
    ''' </summary>
    Private Sub policywise_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles policywise.CheckedChanged
        Call showdata()
    End Sub

    ''' <summary>
    ''' This rerun lists the rows sorted by commencement date.
    ''' </summary>
    Private Sub docwise_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles docwise.CheckedChanged
        Call showdata()
    End Sub

    ''' <summary>
    ''' This rerun lists the rows sorted by sum assured.
    ''' </summary>
    Private Sub sawise_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles sawise.CheckedChanged
        Call showdata()
    End Sub

    ''' <summary>
    ''' This rerun lists the rows sorted by premium.
    ''' </summary>
    Private Sub premiumwise_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles premiumwise.CheckedChanged
        Call showdata()
    End Sub

End Class
