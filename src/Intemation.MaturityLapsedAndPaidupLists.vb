' Event handlers on the Intemation form build three policy lists for the agency chosen in
' GDComboAgencyCode: maturities whose DOM falls in a date range, lapsed policies, and reduced
' paid-up policies, the last two narrowed by the premium-mode check boxes; two more buttons only
' switch the visible grid. Each list handler shows its own grid among seven, sets the Label46
' caption and sets up that grid's columns. It then counts the agency's policies and stops with a
' message if there are none. Otherwise it reads NewPolicyMaster in date order, keeps each row that
' its helper accepts, adds a grid row with customer details, and writes the row count to Label2.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Partial Public Class Intemation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the agency's policies whose DOM lies between the first and last day of the current
    ''' month, into DataGridView3.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        DataGridView1.Visible = False
        DataGridView2.Visible = False
        DataGridView3.Visible = True
        DataGridView4.Visible = False
        DataGridView5.Visible = False
        DataGridView6.Visible = False
        DataGridView7.Visible = False
        ' The first and last day of the current month, in the machine's short date format, which
        ' the pickers parse.
        Dim fdates As String = CStr(New Date(Today.Year, Today.Month, 1))
        DateFrom.Text = fdates
        ' DaysInMonth gives the real month length, so February ends on day 28 or 29 and other
        ' months on day 30 or 31.
        DateTo.Text = CStr(New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month)))
        Label46.Text = "Maturity Due"

        ' The grid columns are set up before any query, so the grid keeps its headers even when no
        ' record is found.
        MaturdyDue()

        Dim dt As DataTable
        Dim ds As DataSet
        Dim strdob As String

        Dim connrec As OleDbConnection
        'Create Instance to OleDbConnection
        Dim connention As New OleDbConnection(strConnAgent)
        'Create Instance To OleDbDataAdapter to fill data  into datatable
        ds = New DataSet
        dt = New DataTable

        ' NewCustomarMaster is read into ds and exposed as dt through the "Customermaster" table
        ' name, on a separate connection from the count and list queries.
        Dim MyData As New OleDb.OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", connention)
        MyData.Fill(ds, "Customermaster")
        dt = ds.Tables("Customermaster")

        Dim rec As Integer = 0
        Dim strsql As String


        ' OleDb binds "?" placeholders by position, not by name, so the "@AgencyCode" name given
        ' below is a label and only the order of added parameters matters.
        strsql = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        connrec = New OleDbConnection(strConnAgent)
        If connrec.State = ConnectionState.Closed Then connrec.Open()

        Dim rdres As OleDbDataReader
        Dim cmdCount As New OleDbCommand(strsql, connrec)
        cmdCount.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        rdres = cmdCount.ExecuteReader

        ' COUNT(*) returns a single row. Its value goes through CStr and is converted back to
        ' Integer when assigned to rec.
        While rdres.Read
            rec = CStr(rdres.Item(0))
        End While

        connrec.Close()
        connrec.Dispose()
        connrec = Nothing

        ' A count of zero skips the list query entirely. A nonzero count does not guarantee
        ' output, because rows can still be filtered out below.
        If rec = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
        Else
            Dim conn1 As OleDbConnection
            Dim dtr1 As OleDbDataReader
            Dim strsql1 As String


            ' Clearing first keeps repeated clicks from appending to the previous list.
            DataGridView3.Rows.Clear()
            Dim dts As New DataTable
            ' dts is passed to CusDetail once, before the loop, and the same table is then given
            ' to CusDetailsFull for every row.
            CusDetail(dts)

            Dim z As Integer
            Dim y As Integer
            Dim totCom As Integer

            z = 0
            y = 0
            totCom = 0

            ' The ORDER BY rebuilds DOM as year, month, day so that text order matches date order,
            ' e.g. "15/08/2031" sorts as "20310815".
            strsql1 = "Select * from  NewPolicyMaster where AgencyCode=? order by mid(DOM,7,4)&mid(DOM,4,2)&mid(DOM,1,2) asc"

            conn1 = New OleDbConnection(strConnAgent)
            If conn1.State = ConnectionState.Closed Then conn1.Open()

            Dim cmdList As New OleDbCommand(strsql1, conn1)
            cmdList.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
            dtr1 = cmdList.ExecuteReader()

            While dtr1.Read
                strdob = dtr1.Item("DOM")
                ' The all-zero placeholder string is skipped before FromToDate is called.
                If strdob = "00/00/0000" Then
                Else


                    Dim yes As Boolean
                    ' A row is listed only when FromToDate returns True for the range in the two
                    ' pickers and this row's DOM.
                    yes = FromToDate(DateFrom.Text, DateTo.Text, strdob)
                    If yes = True Then

                        ' y counts the rows actually added, and that count is what Label2 shows
                        ' after the loop.
                        y = y + 1
                        Dim pol As String
                        Dim cusn As String
                        Dim Doc As String
                        Dim si As String
                        Dim plant As String
                        Dim dom As String
                        Dim d1 As String
                        Dim dett() As String
                        Dim mob As String
                        Dim agn As String

                        pol = dtr1.Item("PolicyNumber")
                        ' Mid keeps at most the first 20 characters of the name; shorter names
                        ' pass through unchanged.
                        cusn = Mid(dtr1.Item("CusName"), 1, 20)
                        Doc = dtr1.Item("DOC")
                        si = dtr1.Item("SumAssured")
                        ' Plan, term and PPT are joined with dots into one text column, e.g. plan
                        ' 14, term 20, PPT 20 give "14.20.20".
                        plant = dtr1.Item("PlanCode") & "." & dtr1.Item("Term") & "." & dtr1.Item("PPT")
                        dom = dtr1.Item("DOM")
                        d1 = ""
                        dett = CusDetailsFull(dts, dtr1.Item("PolCode"))
                        ' Index 6 of the CusDetailsFull result is the value shown in the mobile
                        ' number column.
                        mob = dett(6)
                        agn = dtr1.Item("AgencyCode")
                        ' The nine values must match the column order that MaturdyDue set up for
                        ' DataGridView3.
                        DataGridView3.Rows.Add(pol, cusn, Doc, si, plant, dom, d1, mob, agn)


                    Else
                    End If

                End If

            End While

            ' This second message covers the case where the agency has policies but none fall in
            ' the range.
            If y = 0 Then
                MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
            Else
            End If
            Label2.Text = y

            conn1.Close()

        End If

    End Sub


    ''' <summary>
    ''' Lists the agency's policies that LapsedPol accepts as of today, limited to the checked
    ''' premium modes, into DataGridView4.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        DataGridView1.Visible = False
        DataGridView2.Visible = False
        DataGridView3.Visible = False
        DataGridView4.Visible = True
        DataGridView5.Visible = False
        DataGridView6.Visible = False
        DataGridView7.Visible = False

        Label46.Text = "Lapsed Policy"

        LapedPol()

        ' At least one mode must be checked. The filter below only excludes unchecked modes, so
        ' this guard also keeps the WHERE clause from ruling out all five modes.
        If Not CheckBox1.Checked And Not CheckBox2.Checked And Not CheckBox3.Checked And Not CheckBox4.Checked And Not CheckBox5.Checked Then
            MsgBox("Please Select Mode..", MsgBoxStyle.Critical, strCompany)
        Else
            Dim dt As DataTable
            Dim ds As DataSet
            Dim strdob As String

            Dim connrec As OleDbConnection
            'Create Instance to OleDbConnection
            Dim connention As New OleDbConnection(strConnAgent)
            'Create Instance To OleDbDataAdapter to fill data  into datatable
            ds = New DataSet
            dt = New DataTable

            Dim MyData As New OleDb.OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", connention)
            MyData.Fill(ds, "Customermaster")
            dt = ds.Tables("Customermaster")

            Dim rec As Integer = 0
            Dim strsql As String


            strsql = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
            connrec = New OleDbConnection(strConnAgent)
            If connrec.State = ConnectionState.Closed Then connrec.Open()

            Dim rdres As OleDbDataReader
            Dim cmdCount As New OleDbCommand(strsql, connrec)
            cmdCount.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
            rdres = cmdCount.ExecuteReader

            While rdres.Read
                rec = CStr(rdres.Item(0))
            End While

            connrec.Close()
            connrec.Dispose()
            connrec = Nothing

            If rec = 0 Then
                MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
            Else
                Dim conn1 As OleDbConnection
                Dim dtr1 As OleDbDataReader
                Dim strsql1 As String


                DataGridView4.Rows.Clear()
                Dim dts As New DataTable
                CusDetail(dts)

                Dim z As Integer
                Dim y As Integer
                Dim totCom As Integer
                Dim pp As String

                ' z and totCom are running totals of premium tax and commission over the listed
                ' rows.
                y = 0
                z = 0
                totCom = 0
                pp = ""
                ' Each unchecked mode adds an exclusion that ends in "And ", so the fragment
                ' chains straight into the AgencyCode condition. For example, with only CheckBox1
                ' and CheckBox4 checked, the H, Q and S modes are excluded and only modes starting
                ' with Y or M remain. With all five checked, pp stays empty.
                If CheckBox1.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='Y' And "
                End If
                If CheckBox2.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='H' And "
                End If
                If CheckBox3.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='Q' And "
                End If
                If CheckBox4.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='M' And "
                End If
                If CheckBox5.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='S' And "
                End If

                ' This list is ordered by FUP rather than DOM, using the same year-month-day
                ' rebuild of a dd/mm/yyyy string.
                strsql1 = "Select * from  NewPolicyMaster where " & pp & " AgencyCode=? order by mid(FUP,7,4)&mid(FUP,4,2)&mid(FUP,1,2) asc"
                conn1 = New OleDbConnection(strConnAgent)
                If conn1.State = ConnectionState.Closed Then conn1.Open()

                Dim cmdList As New OleDbCommand(strsql1, conn1)
                cmdList.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
                dtr1 = cmdList.ExecuteReader()

                While dtr1.Read
                    strdob = dtr1.Item("FUP")
                    If strdob = "00/00/0000" Then
                    Else


                        Dim yes As Boolean
                        ' Lapsed status is judged against Today, so the same data can give a
                        ' different list on another day. PolicyNumber, DOC, DOM and FUP come from
                        ' the current row.
                        yes = LapsedPol(dtr1.Item("PolicyNumber"), Today, dtr1.Item("DOC"), dtr1.Item("DOM"), dtr1.Item("FUP"))

                        If yes = True Then

                            Dim lateOut1 As String = ""
                            Dim lateOut2 As String = ""
                            Dim lateOut3 As String = ""
                            Dim lateOut4 As String = ""
                            Dim tday As Date = Today

                            y = y + 1
                            ' CInt raises an exception on a non-numeric PremiumTax. The
                            ' Commissions arguments go through Val, which turns non-numeric text
                            ' into 0 instead.
                            z = z + CInt(dtr1.Item("PremiumTax"))
                            Dim com As Integer
                            com = Commissions(CInt(Val(dtr1.Item("PlanCode"))), CInt(Val(dtr1.Item("Term"))), CInt(Val(dtr1.Item("PPT"))), dtr1.Item("DOC"), dtr1.Item("FUP"), CInt(Val(dtr1.Item("Premium"))))
                            totCom = totCom + com

                            Dim pol As String
                            Dim cusn As String
                            Dim Doc As String
                            Dim FUP As String
                            Dim si As String
                            Dim plt As String
                            Dim pre As String
                            Dim mode1 As String
                            Dim mob As String
                            Dim agn As String
                            Dim planc As String

                            pol = dtr1.Item("PolicyNumber")
                            cusn = Mid(dtr1.Item("CusName"), 1, 20)
                            Doc = dtr1.Item("DOC")
                            FUP = dtr1.Item("FUP")
                            si = dtr1.Item("SumAssured")
                            plt = dtr1.Item("PlanCode") & "." & dtr1.Item("Term") & "." & dtr1.Item("PPT")
                            pre = dtr1.Item("Premium")
                            mode1 = dtr1.Item("Mode")
                            Dim dett() As String = CusDetailsFull(dts, dtr1.Item("PolCode"))
                            mob = dett(6)
                            agn = dtr1.Item("AgencyCode")
                            planc = dtr1.Item("PlanCode")

                            ' The plan, the mode, today's date, FUP and the premium are passed
                            ' along with the "9.5" literal. The four lateOut values as they stand
                            ' after the call fill the grid.
                            PerFectNew.Module12.NEWLATEFEE(planc, "9.5", mode1, tday, FUP, pre, lateOut1, lateOut2, lateOut3, lateOut4)

                            ' The outputs are reordered for display: lateOut2 to lateOut4 go to
                            ' grid columns 8 to 10, and lateOut1 goes to column 11.
                            Dim gridCol8 As String = lateOut2
                            Dim gridCol9 As String = lateOut3
                            Dim gridCol10 As String = lateOut4
                            Dim gridCol11 As String = lateOut1

                            ' The first letter of Mode picks a three-letter label. Any other
                            ' letter leaves modeS empty, so that cell shows blank.
                            Dim modeS As String = ""
                            If Mid(mode1, 1, 1) = "Y" Then modeS = "YLY"
                            If Mid(mode1, 1, 1) = "H" Then modeS = "HLY"
                            If Mid(mode1, 1, 1) = "Q" Then modeS = "QLY"
                            If Mid(mode1, 1, 1) = "M" Then modeS = "MLY"
                            If Mid(mode1, 1, 1) = "S" Then modeS = "SGL"

                            ' Fourteen values, in the column order LapedPol set up for
                            ' DataGridView4. Mobile number and agency code are last.
                            DataGridView4.Rows.Add(pol, cusn, Doc, FUP, plt, si, modeS, pre, gridCol8, gridCol9, gridCol10, gridCol11, mob, agn)


                        Else
                        End If

                    End If

                End While

                If y = 0 Then
                    MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
                Else
                End If
                Label2.Text = y

                conn1.Close()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Defines the ten fixed, read-only columns of DataGridView5 that Button17_Click fills.
    ''' </summary>
    Private Sub PaidupDue()

        ' Setting ColumnCount first creates the columns, so indexes 0 through 9 below exist. A
        ' change here must match the ten values added in Button17_Click.
        DataGridView5.ColumnCount = 10
        DataGridView5.Columns(0).HeaderText = "Policy No."
        DataGridView5.Columns(0).ReadOnly = True
        DataGridView5.Columns(0).Width = 90
        DataGridView5.Columns(1).HeaderText = "Customer Name"
        DataGridView5.Columns(1).ReadOnly = True
        DataGridView5.Columns(1).Width = 120
        DataGridView5.Columns(2).HeaderText = "DOC"
        DataGridView5.Columns(2).ReadOnly = True
        DataGridView5.Columns(2).Width = 90
        DataGridView5.Columns(3).HeaderText = "FUP"
        DataGridView5.Columns(3).ReadOnly = True
        DataGridView5.Columns(3).Width = 90
        DataGridView5.Columns(4).HeaderText = "Plan Term PPT"
        DataGridView5.Columns(4).ReadOnly = True
        DataGridView5.Columns(4).Width = 90
        DataGridView5.Columns(5).HeaderText = "Sum Assured"
        DataGridView5.Columns(5).ReadOnly = True
        DataGridView5.Columns(5).Width = 90
        DataGridView5.Columns(6).HeaderText = "Mode"
        DataGridView5.Columns(6).ReadOnly = True
        DataGridView5.Columns(6).Width = 90
        DataGridView5.Columns(7).HeaderText = "Premium"
        DataGridView5.Columns(7).ReadOnly = True
        DataGridView5.Columns(7).Width = 90
        DataGridView5.Columns(8).HeaderText = "Mobile No."
        DataGridView5.Columns(8).ReadOnly = True
        DataGridView5.Columns(8).Width = 90
        DataGridView5.Columns(9).HeaderText = "Agency Code"
        DataGridView5.Columns(9).ReadOnly = True
        DataGridView5.Columns(9).Width = 90

        ' Without the user's blank new-row line, the grid's row count equals the number of rows
        ' added.
        DataGridView5.AllowUserToAddRows = False
        DataGridView5.RowHeadersVisible = False

    End Sub
    ''' <summary>
    ''' Lists the agency's policies that ReduPol accepts as of today, limited to the checked premium
    ''' modes, into DataGridView5.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        DataGridView1.Visible = False
        DataGridView2.Visible = False
        DataGridView3.Visible = False
        DataGridView4.Visible = False
        DataGridView5.Visible = True
        DataGridView6.Visible = False
        DataGridView7.Visible = False

        Label46.Text = "Reduced Paidup"

        PaidupDue()

        ' Same rule as the lapsed list: with no mode checked the query is never built.
        If Not CheckBox1.Checked And Not CheckBox2.Checked And Not CheckBox3.Checked And Not CheckBox4.Checked And Not CheckBox5.Checked Then
            MsgBox("Please Select Mode..", MsgBoxStyle.Critical, strCompany)
        Else
            Dim dt As DataTable
            Dim ds As DataSet
            Dim strdob As String

            Dim connrec As OleDbConnection
            'Create Instance to OleDbConnection
            Dim connention As New OleDbConnection(strConnAgent)
            'Create Instance To OleDbDataAdapter to fill data  into datatable
            ds = New DataSet
            dt = New DataTable

            Dim MyData As New OleDb.OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", connention)
            MyData.Fill(ds, "Customermaster")
            dt = ds.Tables("Customermaster")

            Dim rec As Integer = 0
            Dim strsql As String


            ' The count uses only the agency code, not the mode filter, so a nonzero count can
            ' still end in "Record Not Found" after filtering.
            strsql = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
            connrec = New OleDbConnection(strConnAgent)
            If connrec.State = ConnectionState.Closed Then connrec.Open()

            Dim rdres As OleDbDataReader
            Dim cmdCount As New OleDbCommand(strsql, connrec)
            cmdCount.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
            rdres = cmdCount.ExecuteReader

            While rdres.Read
                rec = CStr(rdres.Item(0))
            End While

            connrec.Close()
            connrec.Dispose()
            connrec = Nothing

            If rec = 0 Then
                MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
            Else
                Dim conn1 As OleDbConnection
                Dim dtr1 As OleDbDataReader
                Dim strsql1 As String


                DataGridView5.Rows.Clear()
                Dim dts As New DataTable
                CusDetail(dts)

                Dim z As Integer
                Dim y As Integer
                Dim totCom As Integer
                Dim pp As String

                z = 0
                y = 0
                totCom = 0
                pp = ""
                ' The mode exclusions are built the same way as for the lapsed list, each ending
                ' in "And " before the AgencyCode condition.
                If CheckBox1.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='Y' And "
                End If
                If CheckBox2.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='H' And "
                End If
                If CheckBox3.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='Q' And "
                End If
                If CheckBox4.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='M' And "
                End If
                If CheckBox5.Checked = False Then
                    pp = pp + "NOT mid(Mode,1,1)='S' And "
                End If

                ' Rows come in FUP order, with FUP rebuilt as year, month, day text.
                strsql1 = "Select * from  NewPolicyMaster where " & pp & " AgencyCode=? order by mid(FUP,7,4)&mid(FUP,4,2)&mid(FUP,1,2) asc"
                conn1 = New OleDbConnection(strConnAgent)
                If conn1.State = ConnectionState.Closed Then conn1.Open()

                Dim cmdList As New OleDbCommand(strsql1, conn1)
                cmdList.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
                dtr1 = cmdList.ExecuteReader()

                While dtr1.Read
                    strdob = dtr1.Item("FUP")
                    If strdob = "00/00/0000" Then
                    Else


                        Dim yes As Boolean
                        ' ReduPol takes the same arguments as LapsedPol and decides, against
                        ' Today, whether the row is listed.
                        yes = ReduPol(dtr1.Item("PolicyNumber"), Today, dtr1.Item("DOC"), dtr1.Item("DOM"), dtr1.Item("FUP"))


                        If yes = True Then

                            y = y + 1
                            Dim pol As String
                            Dim cusn As String
                            Dim Doc As String
                            Dim FUP As String
                            Dim plt As String
                            Dim si As String
                            Dim mode1 As String
                            Dim pre As String
                            Dim mob As String
                            Dim agn As String

                            pol = dtr1.Item("PolicyNumber")
                            cusn = Mid(dtr1.Item("CusName"), 1, 20)
                            Doc = dtr1.Item("DOC")
                            FUP = dtr1.Item("FUP")
                            plt = dtr1.Item("PlanCode") & "." & dtr1.Item("Term") & "." & dtr1.Item("PPT")
                            si = dtr1.Item("SumAssured")
                            ' Unlike the lapsed list, the raw Mode text is shown here without a
                            ' three-letter label.
                            mode1 = dtr1.Item("Mode")
                            pre = dtr1.Item("Premium")
                            Dim dett() As String = CusDetailsFull(dts, dtr1.Item("PolCode"))
                            mob = dett(6)
                            agn = dtr1.Item("AgencyCode")

                            ' The ten values follow the PaidupDue column order exactly; mob lands
                            ' under "Mobile No." at index 8.
                            DataGridView5.Rows.Add(pol, cusn, Doc, FUP, plt, si, mode1, pre, mob, agn)


                        Else
                        End If

                    End If

                End While

                If y = 0 Then
                    MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
                Else
                End If
                Label2.Text = y

                ' conn1 is closed only on this path; the count connection was already closed and
                ' disposed above.
                conn1.Close()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only switches to DataGridView6 and sets the caption. No data is loaded here.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        DataGridView1.Visible = False
        DataGridView2.Visible = False
        DataGridView3.Visible = False
        DataGridView4.Visible = False
        DataGridView5.Visible = False
        DataGridView6.Visible = True
        DataGridView7.Visible = False
        Label46.Text = "BirthDay Due"
    End Sub

    ''' <summary>
    ''' Only switches to DataGridView7 and sets the caption. No data is loaded here.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        DataGridView1.Visible = False
        DataGridView2.Visible = False
        DataGridView3.Visible = False
        DataGridView4.Visible = False
        DataGridView5.Visible = False
        DataGridView6.Visible = False
        DataGridView7.Visible = True
        Label46.Text = "Appointment"
    End Sub


End Class
