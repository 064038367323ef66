' Lists the policies of a chosen agency that ReduPol reports as reduced paid-up as of the date in
' DatePaidup, then lets the user print them or queue SMS reminders. btnGenerateDues_Click builds a
' mode-filtered query, fills DataGridView1 and writes the match count to txtPolicies, which
' Button1_Click checks before handing the grid to TestNew for the report. btn_sms_Click empties
' sendsms_premlaps and Log_sms_lapspremium, then for each checked row with a usable mobile inserts
' a staging row, logs a reminder text through Insert_Log_smsPremiumData and rewrites the log as
' XML. The agent_id and agent_name fields feed the log rows, the XML file name and the sender
' text.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Public Class PaidupPolicy

    ''' <summary>
    ''' Written into the AgentID column of each log row and appended to the XML file name.
    ''' </summary>
    Private agent_id As Integer
    ''' <summary>
    ''' Filled by GetAgentid from the first AgentProfile row's Username and used as the sender name
    ''' in reminder texts.
    ''' </summary>
    Private agent_name As String


    ''' <summary>
    ''' The agency combo stays empty when CountAgency returns zero. Ticking all five mode boxes
    ''' means no payment mode is excluded until the user unticks one.
    ''' </summary>
    Private Sub PaidupPolicy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PerFectNew.Module12.CountAgency() = 0 Then
        Else
            PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
        End If
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True
    End Sub
    ''' <summary>
    ''' Dumps the whole Log_sms_lapspremium table, with its schema, into
    ''' StartupPath\Laps_Due&lt;agent_id&gt;.xml. For example, agent_id 7 gives Laps_Due7.xml. Each
    ''' call overwrites the file, so the last call in a send run leaves every row logged in that
    ''' run. Any error is swallowed.
    ''' </summary>
    Private Sub Genertatexml()

        Try
            Dim fileN As String
            fileN = Application.StartupPath + "\Laps_Due"
            fileN &= agent_id
            fileN += ".xml"
            Dim Conn1 As New OleDbConnection(strConnAgent)
            If Conn1.State = ConnectionState.Open Then
                Conn1.Close()
            End If
            Conn1.Open()
            Dim cmd1 As New OleDbDataAdapter(New OleDbCommand("select * from Log_sms_lapspremium", Conn1))
            Dim ds As New DataSet
            cmd1.Fill(ds, "table1")
            ds.WriteXml(fileN, XmlWriteMode.WriteSchema)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Composes one reminder text and inserts it with the agent ID and customer mobile. The agent's
    ''' own mobile comes from agentprofile: the loop keeps the last row's AgntMobilNo, and an empty
    ''' table gives "".
    ''' </summary>
    Private Sub Insert_Log_smsPremiumData(ByVal a_id As Integer, ByVal polno As String, ByVal prm As String, ByVal duedate As String, ByVal agentname As String, ByVal mob As String)
        Dim agent_mob As String = Nothing
        Try
            Dim Conn3 As New OleDbConnection(strConnAgent)
            Conn3.Open()

            Dim dtr3 As OleDbDataReader = New OleDbCommand("select AgntMobilNo from agentprofile", Conn3).ExecuteReader
            If dtr3.HasRows = False Then
                agent_mob = ""
            Else
                While dtr3.Read
                    agent_mob = dtr3("AgntMobilNo").ToString
                End While
            End If
            Try
                ' Keeps ten characters starting at the fifth, so a 14-character value loses its
                ' first four. A shorter value makes Substring throw, and the catch leaves the
                ' number unchanged.
                agent_mob = agent_mob.Substring(4, 10)

            Catch ex As Exception

            End Try

            Conn3.Close()
            Dim Conn2 As OleDbConnection
            Dim cmd As OleDbCommand
            Conn2 = New OleDbConnection(strConnAgent)
            If Conn2.State = ConnectionState.Open Then
                Conn2.Close()
            End If
            Conn2.Open()
            Dim msg1 As String = ""
            msg1 = ""
            ' prm arrives as text. btn_sms_Click passes the numeric sum of two grid cells, which
            ' is converted to a string here.
            msg1 = "Dear Customer" & " " & "Pay Rev. Dues Rs. " & prm & " of your policy  " & polno & " before  " & duedate & ". Ignore if already paid. Sender " & agentname & " " & agent_mob

            ' Every comma in the whole message becomes "~", including any inside the agent name or
            ' amount, so "1,200" is stored as "1~200".
            msg1 = Regex.Replace(msg1, ",", "~")
            ' OleDb binds ? placeholders by position and ignores the parameter names, so the
            ' AddWithValue calls must follow the column list order.
            cmd = New OleDbCommand("insert into Log_sms_lapspremium(AgentID,message,mobile)values(?,?,?)", Conn2)
            cmd.Parameters.AddWithValue("@AgentID", a_id)
            cmd.Parameters.AddWithValue("@message", msg1)
            cmd.Parameters.AddWithValue("@mobile", mob)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            Conn2.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the trimmed column-4 value of every row whose "Column1" cell is True into
    ''' laps_master_policy. updatetabletoprint treats that table as the list of LapseMaster policies
    ''' to keep.
    ''' </summary>
    Private Sub insertnewpolicy()
        Dim Conn As New OleDbConnection(strConnAgent)
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim i As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1

            ' A cell that is empty or not convertible to Boolean fails this comparison at run
            ' time, and nothing in this method catches it.
            If DataGridView1.Rows(i).Cells("Column1").Value = True Then
                Dim cmd As New OleDbCommand("insert into laps_master_policy values(?)", Conn)
                cmd.Parameters.AddWithValue("@policy_no", Trim(DataGridView1.Item(4, i).Value))
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            End If

        Next
        Conn.Close()
        Conn.Dispose()
        Conn = Nothing
    End Sub
    ''' <summary>
    ''' Returns AgentID from the first AgentProfile row, passed through Val so non-numeric text
    ''' becomes 0, and stores that row's Username in agent_name as a side effect. With no rows, or
    ''' on any error, it returns 0 and agent_name keeps its previous value.
    ''' </summary>
    Public Function GetAgentid() As Integer
        Dim A_id As Integer = 0
        Try
            Dim Conn3 As New OleDbConnection(strConnAgent)
            If Conn3.State = ConnectionState.Closed Then
                Conn3.Open()
            End If

            Dim cur3 As New OleDbCommand("select AgentID,Username from AgentProfile", Conn3)
            Dim dtr As OleDbDataReader = cur3.ExecuteReader

            If dtr.Read = False Then
                A_id = 0
            Else
                A_id = Val(dtr.Item("AgentID").ToString)
                agent_name = dtr.Item("Username").ToString
            End If

            dtr.Close()
            cur3.Dispose()

            Conn3.Close()
            Conn3.Dispose()
            Conn3 = Nothing
        Catch ex As Exception

        End Try
        Return A_id
    End Function
    ''' <summary>
    ''' Resets both SMS tables, then walks the grid and queues a staging row plus a log message for
    ''' each checked row with a valid mobile.
    ''' </summary>
    Private Sub btn_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sms.Click
        Dim i As Integer
        If DataGridView1.RowCount <= 0 Then
            MsgBox("No Record Selected..")
            Exit Sub

        Else
            Dim conn As New OleDbConnection(strConnAgent)
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            ' Clears the previous run's staging rows so the table holds only this run's selection.
            Dim cmd As New OleDbCommand("delete from sendsms_premlaps", conn)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            Dim cus_nn As String = ""
            Dim cus_pol As String = ""
            Dim cus_duedate As String = ""
            Dim lapseprm As String = ""
            Dim custmobile As String = ""
            Dim duep As String = ""
            Dim Conn4 As OleDbConnection
            Dim cmd4 As OleDbCommand

            Conn4 = New OleDbConnection(strConnAgent)
            If Conn4.State = ConnectionState.Open Then
                Conn4.Close()
            End If
            Conn4.Open()
            ' Empties the log so the XML written below contains only messages from this run.
            Delete_Log_smsPremiumData()
            For i = 0 To DataGridView1.RowCount - 1
                ' Column 0 is treated as the selection flag. Mobile, name, policy, due date and
                ' both amounts are read by fixed column index.
                If DataGridView1.Item(0, i).Value = True Then
                    cus_nn = Trim(DataGridView1.Item(3, i).Value)
                    cus_pol = Trim(DataGridView1.Item(4, i).Value)
                    cus_duedate = Trim(DataGridView1.Item(5, i).Value)
                    lapseprm = Trim(DataGridView1.Item(9, i).Value)
                    duep = Trim(DataGridView1.Item(10, i).Value)
                    custmobile = Trim(DataGridView1.Item(1, i).Value)
                    ' Rows with an empty mobile or "0" are skipped silently.
                    If Not (custmobile = "0" Or custmobile = "") Then
                        ' VB converts the text to a number for this comparison, so only values of
                        ' at least 999999999 pass. "9876543210" is queued and "12345" is skipped.
                        ' Text that is not numeric raises an exception here.
                        If custmobile >= 999999999 Then
                            cmd4 = New OleDbCommand("insert into sendsms_premlaps(cust_name,policy_no,laps_on,premium,mobile)values(?,?,?,?,?)", Conn4)
                            cmd4.Parameters.AddWithValue("@cust_name", cus_nn)
                            cmd4.Parameters.AddWithValue("@policy_no", cus_pol)
                            cmd4.Parameters.AddWithValue("@laps_on", cus_duedate)
                            cmd4.Parameters.AddWithValue("@premium", lapseprm)
                            cmd4.Parameters.AddWithValue("@mobile", custmobile)
                            cmd4.ExecuteNonQuery()
                            cmd4.Dispose()
                            ' The amount sent is the Val sum of columns 9 and 10, so "500" and
                            ' "50" give 550. Non-numeric text counts as 0.
                            Insert_Log_smsPremiumData(agent_id, cus_pol, Val(lapseprm) + Val(duep), cus_duedate, agent_name, custmobile)
                            Genertatexml()
                            ' The confirmation box appears once for each queued row, not once per
                            ' run.
                            MsgBox("SMS Send Request has been processed. Now open your Online Module and click send Bulk SMS.", MsgBoxStyle.Information, Nothing)
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Deletes every LapseMaster row whose policy number is absent from laps_master_policy. If
    ''' laps_master_policy is empty, every row with a policy number is deleted.
    ''' </summary>
    Private Sub updatetabletoprint()
        Dim Conn As New OleDbConnection(strConnAgent)
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim cmd As New OleDbCommand("delete from LapseMaster where LapsePolNumber not in(select policy_no from laps_master_policy)", Conn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        Conn.Close()
        Conn.Dispose()
        Conn = Nothing
    End Sub
    ''' <summary>
    ''' Empties Log_sms_lapspremium. Failures are swallowed, so a send run continues even if the
    ''' clear did not happen.
    ''' </summary>
    Private Sub Delete_Log_smsPremiumData()
        Try

            Dim Conn As OleDbConnection
            Dim cmd As OleDbCommand
            Conn = New OleDbConnection(strConnAgent)
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
            Conn.Open()
            cmd = New OleDbCommand("delete from Log_sms_lapspremium", Conn)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            Conn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds agency codes in AgencySerial order and selects the first. An empty AgencyMaster makes
    ''' SelectedIndex = 0 throw.
    ''' </summary>
    Private Sub FillAgeents()
        Dim Conn3 As New OleDbConnection(strConnAgent)
        If Conn3.State = ConnectionState.Closed Then
            Conn3.Open()
        End If
        Dim cur3 As New OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", Conn3)
        Dim dtr As OleDbDataReader = cur3.ExecuteReader

        While dtr.Read
            GDComboAgencyCode.Items.Add(dtr.Item("AgencyCode"))
        End While
        GDComboAgencyCode.SelectedIndex = 0
        dtr.Close()
        dtr = Nothing
        cur3.Dispose()
        cur3 = Nothing
        Conn3.Close()
        Conn3.Dispose()
        Conn3 = Nothing
    End Sub
    ''' <summary>
    ''' Empties laps_master_policy before a new keep list is inserted.
    ''' </summary>
    Private Sub deleteexisting()
        Dim Conn As New OleDbConnection(strConnAgent)
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim cmd As New OleDbCommand("delete from laps_master_policy", Conn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        Conn.Close()
        Conn.Dispose()
        Conn = Nothing
    End Sub
    ''' <summary>
    ''' Requires at least one mode box ticked. It checks that the agency has any policies, then
    ''' streams its policies sorted by FUP and adds the rows ReduPol accepts to the grid.
    ''' </summary>
    Private Sub btnGenerateDues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateDues.Click
        If (CheckBox1.Checked = False) And (CheckBox2.Checked = False) And (CheckBox3.Checked = False) And (CheckBox4.Checked = False) And (CheckBox5.Checked = False) Then
            MsgBox("Please Select Mode..", MsgBoxStyle.Exclamation, strCompany)
            Exit Sub
        End If
        Dim Conn77 As New OleDbConnection(strConnAgent)
        Dim ds1 As DataSet
        Dim dt1 As DataTable
        Dim cmd As New OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", Conn77)

        ds1 = New DataSet
        dt1 = New DataTable
        cmd.Fill(ds1, "Customermaster")
        dt1 = ds1.Tables("Customermaster")
        Dim rowcount As Integer = 0
        Dim rs3 As OleDbDataReader
        ' A cheap count lets the method stop with a message before clearing the grid when the
        ' agency has no policies at all.
        Dim sr3 As String = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        Dim conn2 As New OleDbConnection(strConnAgent)

        If conn2.State = ConnectionState.Closed Then
            conn2.Open()
        End If
        Dim cmd3 As New OleDbCommand(sr3, conn2)
        cmd3.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        rs3 = cmd3.ExecuteReader

        While rs3.Read
            ' count(*) yields a single row, so this loop runs once.
            rowcount = CInt(rs3.Item(0).ToString)
        End While
        conn2.Close()
        conn2.Dispose()
        conn2 = Nothing

        If rowcount = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Exclamation, strCompany)
            Exit Sub
        Else

            DataGridView1.Rows.Clear()
            Dim dt As New DataTable()
            ' dt is filled once here and later searched with each policy's PolCode through
            ' CusDetailsFull, whose element 6 is shown as the mobile number.
            CusDetail(dt)

            Dim count As Integer = 0
            Dim CountLoop As Integer = 0
            Dim RowCount1 As Integer = 0
            Dim pstrString As String = ""


            ' Each unticked mode adds a NOT test on the first letter of Mode, ending in "And " so
            ' it joins the AgencyCode test. Unticking only the M box gives "where NOT
            ' mid(Mode,1,1)='M' And  AgencyCode=?".
            If CheckBox1.Checked = False Then
                pstrString = pstrString + "NOT mid(Mode,1,1)='Y' And "
            End If
            If CheckBox2.Checked = False Then
                pstrString = pstrString + "NOT mid(Mode,1,1)='H' And "
            End If

            If CheckBox3.Checked = False Then
                pstrString = pstrString + "NOT mid(Mode,1,1)='Q' And "
            End If

            If CheckBox4.Checked = False Then
                pstrString = pstrString + "NOT mid(Mode,1,1)='M' And "
            End If

            If CheckBox5.Checked = False Then
                pstrString = pstrString + "NOT mid(Mode,1,1)='S' And "
            End If

            Dim sr As String
            ' FUP is stored as dd/mm/yyyy text. The ORDER BY rebuilds it as yyyymmdd (characters
            ' 7-10, 4-5, 1-2) so a text sort is chronological.
            sr = "Select * from  NewPolicyMaster where " & pstrString & " AgencyCode=? order by mid(FUP,7,4)&mid(FUP,4,2)&mid(FUP,1,2) asc"

            Dim conn As New OleDbConnection(strConnAgent)
            Dim rs As OleDbDataReader

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim cmdPolicies As New OleDbCommand(sr, conn)
            cmdPolicies.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
            rs = cmdPolicies.ExecuteReader
            Dim pfup As String

            While rs.Read

                ProgressBar1.Visible = True
                ' The bar advances one step per policy read and is reset at 100, so it cycles as
                ' an activity indicator rather than showing real progress.
                ProgressBar1.PerformStep()
                If ProgressBar1.Value = 100 Then
                    ProgressBar1.Value = 0
                End If
                pfup = rs("FUP")
                ' A placeholder FUP of "00/00/0000" skips the policy without counting it.
                If pfup = "00/00/0000" Then
                    Continue While
                End If


                ' ReduPol makes the paid-up decision from the policy number, the DatePaidup text
                ' and the policy's DOC, DOM and FUP. Only True results reach the grid.
                If ReduPol(rs("PolicyNumber"), DatePaidup.Text, rs("DOC"), rs("DOM"), rs("FUP")) = True Then
                    count = count + 1
                    Dim PolicyNumber As String = rs("PolicyNumber")
                    Dim Custname As String = Mid(rs("CusName"), 1, 20)
                    Dim CurDueDate As String = rs("DOC")
                    Dim NextDueDate As String = rs("FUP")
                    ' Plan, term and premium-paying term are joined with dots, so 814, 20 and 20
                    ' become "814.20.20".
                    Dim PPT As String = rs("PlanCode") & "." & rs("Term") & "." & rs("PPT")
                    Dim SumAssured As String = rs("SumAssured")
                    Dim Modex As String = rs("Mode")
                    Dim Premium As String = rs("Premium")
                    Dim strCus() As String = CusDetailsFull(dt, rs("PolCode"))
                    Dim MobileNo As String = strCus(6)
                    Dim AgentCode As String = rs("AgencyCode")
                    ' The value order fixes the grid column indexes that Button1_Click maps to
                    ' report headers 0-9.
                    DataGridView1.Rows.Add(PolicyNumber, Custname, CurDueDate, NextDueDate, PPT, SumAssured, Modex, Premium, MobileNo, AgentCode)

                Else
                    Continue While
                End If
            End While
            If count = 0 Then
                MsgBox("Record Not Found..", MsgBoxStyle.Exclamation, strCompany)
            End If
            ' Button1_Click reads this count to decide whether a report can be produced.
            txtPolicies.Text = count
            conn.Close()
            ProgressBar1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Refuses to report when txtPolicies is empty or "0". Otherwise it passes the grid, the row
    ''' count from txtPolicies and column indexes 0-9 with matching header texts to TestNew, and
    ''' shows the report form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim reportdate As String = "Report Date " & DatePaidup.Text

        If txtPolicies.Text = "" Or txtPolicies.Text = "0" Then
            MsgBox("No Polocies Found")
        Else
            saveFileName = "Paidup"
            GeneratePresentationAllReport.b = "Paidup Policy"
            GeneratePresentationAllReport.a = TestNew(DataGridView1, Val(txtPolicies.Text), 10, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, New Integer() {50, 110, 300, 350, 400, 470, 540, 590, 630, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "D.O.C.", "F.U.P.", "Plan/Term/PPT", "Sum Assured", "Mode", "Premium", "Mobile No.", "Agency Code"}, "Reduced Paidup Policies", reportdate, New String() {"", "", "", "", "", "", "", "", "", "", "", "", ""})
            GeneratePresentationAllReport.Show()
        End If

    End Sub

End Class
