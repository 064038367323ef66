' Lists an agency's closed policies in a grid and hands them to a PDF report. On load the agency
' combo is filled from AgencyMaster and its first code is selected. The search button counts the
' agency's rows in NewPolicyMaster, then reads them ordered by DOC. It adds a grid row for each
' row with StatusCode "1" and for each other row that closedPol accepts. The print button passes
' the grid and the count in txtNoOfPolicies to TestNew, so a search has to run before printing.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Public Class ClosedPolicy
    ''' <summary>
    ''' Runs each time the selected agency changes, including the selection FillAgeents makes, and
    ''' opens and closes a connection of its own.
    ''' </summary>
    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        Dim Cn As New OleDb.OleDbConnection(strConnAgent)
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim Cmd As New OleDb.OleDbCommand("select AgencyMF,AgencyNameTitle from AgencyMaster where AgencyCode=?", Cn)
        Cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader
        Dr.Read()
        If Dr.HasRows Then
        End If
        Dr.Close()
        Dr = Nothing
        Cmd.Dispose()
        Cmd = Nothing
        Cn.Close()
        Cn.Dispose()
        Cn = Nothing
    End Sub
    ''' <summary>
    ''' Adds every AgencyCode as a combo item in AgencySerial order; the Load handler calls it once
    ''' before the grid is set up.
    ''' </summary>
    Private Sub FillAgeents()
        Dim Cn As New OleDb.OleDbConnection(strConnAgent)
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim Cmd As New OleDb.OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", Cn)
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader
        While Dr.Read = True
            GDComboAgencyCode.Items.Add(Dr.Item("AgencyCode"))
        End While
        ' Setting SelectedIndex raises SelectedIndexChanged, which opens its own connection while
        ' this reader is still open. With no agencies in the table no item is selected.
        If GDComboAgencyCode.Items.Count > 0 Then GDComboAgencyCode.SelectedIndex = 0
        Dr.Close()
        Dr = Nothing
        Cmd.Dispose()
        Cmd = Nothing
        Cn.Close()
        Cn.Dispose()
        Cn = Nothing
    End Sub
    Private Sub ClosedPolicy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillAgeents()
        ' Without the new-row placeholder, RowCount equals the rows the search adds, which is the
        ' count CheckBox1 loops over.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowHeadersVisible = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim tblAllcus As System.Data.DataTable
        Dim mCount As Integer = 0
        ' Every policy of the agency is counted here, since closedPol may list any of them. When
        ' that count is zero the grid is cleared and the method returns.
        Dim mSqlcount As String = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        Dim CnCount As New OleDbConnection(strConnAgent)
        Dim cmdCount As OleDbDataReader
        If CnCount.State = ConnectionState.Closed Then CnCount.Open()
        Dim CmdCountQuery As New OleDbCommand(mSqlcount, CnCount)
        CmdCountQuery.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        cmdCount = CmdCountQuery.ExecuteReader
        While cmdCount.Read
            ' count(*) yields a single row, so the loop stores that one value; mCount stays 0 if
            ' nothing is read.
            mCount = cmdCount.Item(0)
        End While
        CnCount.Close()
        CnCount.Dispose()
        CnCount = Nothing
        If mCount = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
            DataGridView1.Rows.Clear()
            txtNoOfPolicies.Text = "0"
            Return
        Else
        End If

        DataGridView1.Rows.Clear()
        tblAllcus = New System.Data.DataTable
        ' tblAllcus is filled once here by CusDetail and then passed to CusDetailsFull for every
        ' policy that is listed.
        CusDetail(tblAllcus)
        Dim sr As Integer = 0
        Dim SrNo, dd As Integer
        Dim str As String
        Dim strFrom As String = ""
        Dim mExp As String
        dd = 0
        sr = 0
        SrNo = 0
        strFrom = ""
        str = ""
        ' DOC is sorted as text rebuilt from characters 7 to 10, 4 to 5 and 1 to 2, so a value
        ' shaped like 05/03/2019 sorts as 20190305 and rows come out in that order ascending.
        Dim mSql As String = "Select * from  NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim Cn As New OleDbConnection(strConnAgent)
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim CmdQuery As New OleDbCommand(mSql, Cn)
        CmdQuery.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim cmd As OleDbDataReader = CmdQuery.ExecuteReader
        ' The Try starts once the reader is open, so Finally closes the reader and the connection
        ' even when a row throws partway through.
        Try
        Dim mGrDate As String
        Dim mGrDateStatus As String
        While cmd.Read = True
            ' A DBNull in StatusCode or FUP cannot convert to String and ends the loop with an
            ' exception, leaving the grid with the rows added so far.
            mGrDateStatus = cmd.Item("StatusCode")

            mGrDate = cmd.Item("FUP")
            If mGrDateStatus = "1" Then
                SrNo = SrNo + 1

                ' Element 6 of the returned array fills the Mobile column.
                Dim mCusFull() As String = CusDetailsFull(tblAllcus, CStr(cmd.Item("PolCode")))
                Dim strPOLICYNO As String = cmd.Item("PolicyNumber")
                ' Mid keeps at most the first 20 characters of the name, and shorter names pass
                ' through unchanged.
                Dim sNamr As String = Mid(cmd.Item("CusName"), 1, 20)
                Dim strDOC As String = cmd.Item("DOC")
                ' Plan, term and PPT are joined with dots, so 814, 20 and 20 become "814.20.20".
                Dim strPTP As String = cmd.Item("PlanCode") & "." & cmd.Item("Term") & "." & cmd.Item("PPT")
                Dim strSA As String = cmd.Item("SumAssured")
                Dim strMode As String = cmd.Item("Mode")
                Dim strPrem As String = cmd.Item("Premium")
                Dim strMobileNo As String = mCusFull(6)
                Dim strAgencyCode As String = cmd.Item("AgencyCode")

                ' The nine values follow the grid's column order, the same order as ColumnName in
                ' Button2_Click.
                DataGridView1.Rows.Add(strPOLICYNO, sNamr, strDOC, strPTP, strSA, strMode, strPrem, strMobileNo, strAgencyCode)
            End If



            ' closedPol runs for every policy of the agency not already listed by StatusCode "1".
            If mGrDateStatus <> "1" AndAlso closedPol(cmd.Item("PolicyNumber"), cmd.Item("DOC"), cmd.Item("DOM"), cmd.Item("FUP")) = True Then
                SrNo = SrNo + 1


                Dim mCusFull() As String = CusDetailsFull(tblAllcus, CStr(cmd.Item("PolCode")))
                Dim strPOLICYNO As String = cmd.Item("PolicyNumber")
                Dim sNamr As String = Mid(cmd.Item("CusName"), 1, 20)
                Dim strDOC As String = cmd.Item("DOC")
                Dim strPTP As String = cmd.Item("PlanCode") & "." & cmd.Item("Term") & "." & cmd.Item("PPT")
                Dim strSA As String = cmd.Item("SumAssured")
                Dim strMode As String = cmd.Item("Mode")
                Dim strPrem As String = cmd.Item("Premium")
                Dim strMobileNo As String = mCusFull(6)
                Dim strAgencyCode As String = cmd.Item("AgencyCode")

                DataGridView1.Rows.Add(strPOLICYNO, sNamr, strDOC, strPTP, strSA, strMode, strPrem, strMobileNo, strAgencyCode)
            End If
        End While
        ' SrNo counts only the rows added to the grid, so it can be zero here even when mCount was
        ' not.
        If SrNo = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
        Else
        End If
        ' This count is what Button2_Click checks for "0" and passes to TestNew as the row total.
        txtNoOfPolicies.Text = SrNo
        Finally
            cmd.Close()
            Cn.Close()
        End Try
        Return


    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Column 0 here is Policy No., a text column, so only a tick cell takes the True or False.
        If CheckBox1.Checked = True Then

            ' Label1 shows the grid's row count every time the box is toggled either way.
            Label1.Text = DataGridView1.RowCount
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If TypeOf DataGridView1.Item(0, i) Is DataGridViewCheckBoxCell Then DataGridView1.Item(0, i).Value = True
            Next
        Else

            Label1.Text = DataGridView1.RowCount
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If TypeOf DataGridView1.Item(0, i) Is DataGridViewCheckBoxCell Then DataGridView1.Item(0, i).Value = False
            Next
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' A "0" here comes from a search that found no policies, which also cleared the grid.
        If txtNoOfPolicies.Text = "0" Then
            MsgBox("No Polocies Found")
            Exit Sub
        End If
        Dim ColumnSty() As Integer = {0, 1, 2, 3, 4, 5, 6, 7, 8}
        ' The nine entries pair by position with ColumnSty and ColumnName and rise left to right,
        ' from 50 for Policy No. to 700 for Agency Code.
        Dim ColumnSizeSty() As Integer = {50, 110, 300, 350, 400, 460, 570, 630, 700}
        Dim CellWidth As Integer = 70
        Dim ColumnHeight As Integer = 25
        Dim ColumnName() As String = {"Policy No.", "Name", "DOC", "Plan Term PPT", "Sum Asurred", "Mode", "Premium", "Mobile", "Agency Code"}
        Dim ExtraText() As String = {"", "", "", "", "", "", "", "", "", "", "", "", ""}
        saveFileName = "Closed Policy"
        GeneratePresentationAllReport.Heading = "Closed Policy"
        ' Val turns the count text into a number, and 9 matches the length of ColumnSty,
        ' ColumnSizeSty and ColumnName.
        GeneratePresentationAllReport.myPDF = TestNew(DataGridView1, Val(txtNoOfPolicies.Text), 9, ColumnSty, ColumnSizeSty, CellWidth, ColumnHeight, ColumnName, "Closed Policies", "", ExtraText)
        GeneratePresentationAllReport.Show()
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
