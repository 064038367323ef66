' A Windows form that lists one agency's policies whose Mode begins with "S", marks them and
' changes their status, and exports the list to a PDF report. On load, the agency combo is filled
' from AgencyMaster. Button1 runs ShowPolicy, which rebuilds the grid and the Inforce, Closed and
' Total boxes from NewPolicyMaster. Button3 and Button4 write a fixed StatusCode for every checked
' grid row and then call ShowPolicy again. Button2 reads the grid and those boxes, so it depends
' on ShowPolicy having run first. Typing a 9-digit number in TextBox1 highlights and checks the
' matching row.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Perfect_Agent_Plus.PerFectNew.Module11
Public Class singlepolicy
    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand("select AgencyMF,AgencyNameTitle from AgencyMaster where AgencyCode=?", cn)
        ' OleDb binds parameters by their position at each "?" in the SQL, so the name given here
        ' is only a label.
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        dr.Read()
        If dr.HasRows Then
        End If
        dr.Close()
        dr = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Fills the agency combo with every AgencyCode, in AgencySerial order, and is called once from
    ''' the form's Load event.
    ''' </summary>
    Private Sub FillAgeents()
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", cn)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            GDComboAgencyCode.Items.Add(dr.Item("AgencyCode"))
        End While
        ' Setting the index raises SelectedIndexChanged. With no AgencyMaster rows the list is
        ' empty, and no index is set.
        If GDComboAgencyCode.Items.Count > 0 Then GDComboAgencyCode.SelectedIndex = 0
        dr.Close()
        dr = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
    Private Sub singlepolicy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillAgeents()
        ' Turning off the new-row placeholder makes Rows.Count equal the number of policies added,
        ' which the checkbox loops and the status counts rely on.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowHeadersVisible = False
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowPolicy()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim myPara As String
        myPara = "Inforce: " + txtInforce.Text + "   " + "Closed: " + txtClosed.Text + "   " + "Total : " + txtNoOfPolicies.Text
        ' A blank box means ShowPolicy has not run yet, and "0" means it found nothing, so no
        ' report is built in either case.
        If txtNoOfPolicies.Text = "0" Or txtNoOfPolicies.Text = "" Then
            MsgBox("No Polocies Found")
            Exit Sub
        End If
        saveFileName = "Single Mode Policy"
        GeneratePresentationAllReport.strmode = "Single Mode Policy"
        ' The indexes 1 to 10 take every grid column after the checkbox in cell 0, in the same
        ' order as the ten header titles. The row count comes from the Total box through Val.
        GeneratePresentationAllReport.pdfPages = Pdfpages.TestNew(DataGridView1, Val(txtNoOfPolicies.Text), 10, _
          New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10}, _
          New Integer() {50, 110, 300, 350, 400, 470, 540, 590, 630, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", _
           "D.O.C.", "Status", "Plan/Term/PPT", "Sum Assured", "Mode", "Premium", "Mobile No.", "Agency Code"}, "Single Mode Policy", myPara, _
          New String() {"", "", "", "", "", "", "", "", "", ""})
        GeneratePresentationAllReport.Show()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            ' Cell 0 is the checkbox column that ShowPolicy fills with False, and cell 1 holds the
            ' policy number.
            If DataGridView1.Rows(i).Cells(0).Value = True Then
                ' Status code "3" is shown by ShowPolicy as "Inforce".
                UpdateTempData1(DataGridView1.Rows(i).Cells(1).Value, "3")
            End If
        Next
        ' Reloading clears the checkboxes and recounts Inforce and Closed from the updated table.
        ShowPolicy()
        MsgBox("Status Updated", MsgBoxStyle.Information, m.strCompany)
    End Sub
    Private Sub UpdateTempData1(ByVal Polnumber As String, ByVal NewStatus As String)
        Dim DQuery As String
        ' The new status is fixed in the SQL text as "3", and only the policy number is passed as
        ' a parameter. When the number is Nothing, an empty string is bound instead, so the update
        ' matches only a policy whose number is empty.
        DQuery = "update NewPolicyMaster" & " " & "set StatusCode='" & "3" & "'" & " " & "where" & " " & "PolicyNumber" & " " & "=?"
        Dim oledbconnaudit As New OleDbConnection(strConnAgent)
        If oledbconnaudit.State = ConnectionState.Closed Then oledbconnaudit.Open()
        Dim cmdtodelete1 As OleDbCommand
        cmdtodelete1 = New OleDbCommand(DQuery, oledbconnaudit)
        cmdtodelete1.Parameters.AddWithValue("@PolicyNumber", If(Polnumber, String.Empty))
        cmdtodelete1.ExecuteNonQuery()
        oledbconnaudit.Close()
        oledbconnaudit.Dispose()
        oledbconnaudit = Nothing
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(0).Value = True Then
                ' Status code "1" is shown by ShowPolicy as "Close".
                UpdateTempData2(DataGridView1.Rows(i).Cells(1).Value, "1")
            End If
        Next
        ShowPolicy()
        MsgBox("Status Updated", MsgBoxStyle.Information, m.strCompany)
    End Sub
    Private Sub UpdateTempData2(ByVal Polnumber As String, ByVal NewStatus As String)
        Dim DQuery As String
        ' Same statement as UpdateTempData1, except that it writes StatusCode "1".
        DQuery = "update NewPolicyMaster" & " " & "set StatusCode='" & "1" & "'" & " " & "where" & " " & "PolicyNumber" & " " & "=?"
        Dim oledbconnaudit As New OleDbConnection(strConnAgent)
        If oledbconnaudit.State = ConnectionState.Closed Then oledbconnaudit.Open()
        Dim cmdtodelete1 As OleDbCommand
        cmdtodelete1 = New OleDbCommand(DQuery, oledbconnaudit)
        cmdtodelete1.Parameters.AddWithValue("@PolicyNumber", If(Polnumber, String.Empty))
        cmdtodelete1.ExecuteNonQuery()
        oledbconnaudit.Close()
        oledbconnaudit.Dispose()
        oledbconnaudit = Nothing
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the agency in the combo, with one row per matching policy, and then
    ''' derives the three summary boxes from the grid's status column.
    ''' </summary>
    Private Sub ShowPolicy()
        Dim cnCustomer As New OleDbConnection(u.strConnAgent)
        Dim dsCustomermaster As New DataSet
        Dim dataTableCustomermaster As New DataTable

        Dim custdadpt As New OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", cnCustomer)
        custdadpt.Fill(dsCustomermaster, "Customermaster")
        dataTableCustomermaster = dsCustomermaster.Tables("Customermaster")
        Dim TotalCount As Integer = 0
        Dim recordFound2 As Boolean = False
        Dim cmd2 As OleDbCommand
        Dim cn2 As New OleDbConnection(u.strConnAgent)
        If cn2.State = ConnectionState.Closed Then cn2.Open()
        Dim sSql2 As String
        ' The count runs before the grid is cleared. When an agency has no policies whose Mode
        ' starts with "S", the grid and counts are emptied and the method exits.
        sSql2 = "Select count(*) from  NewPolicyMaster where AgencyCode=? And Mid(Mode,1,1)='S'"
        cmd2 = New OleDbCommand(sSql2, cn2)
        cmd2.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim Reader2 As OleDbDataReader = cmd2.ExecuteReader
        While Reader2.Read
            ' count(*) returns a single row, so this loop runs once and stores the total.
            TotalCount = Reader2.Item(0)
        End While
        cn2.Close()
        cn2.Dispose()
        cn2 = Nothing
        If TotalCount = 0 Then
            DataGridView1.Rows.Clear()
            txtNoOfPolicies.Text = "0"
            txtClosed.Text = "0"
            txtInforce.Text = "0"
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        DataGridView1.Rows.Clear()
        Dim dt As New DataTable
        ' CusDetail fills dt, and each row then passes dt and its PolCode to CusDetailsFull.
        ' Element 6 of the returned array goes into the Mobile No. column.
        CusDetail(dt)

        Dim FullCount As Integer = 0
        Dim FullCount1 As Integer = 0
        Dim TempCount As Integer = 0
        Dim TempCount1 As Integer = 0

        Dim cmd As OleDbCommand
        Dim cmd1 As OleDbCommand
        Dim cn As OleDbConnection
        Dim cn1 As OleDbConnection
        Dim sSql As String
        Dim sSql1 As String
        Dim Reader As OleDbDataReader
        Dim Reader1 As OleDbDataReader
        Dim Counter As Integer

        Dim StrQuery As String
        StrQuery = ""

        ' StrQuery is empty, so the condition starts at AgencyCode. DOC is text, and the ORDER BY
        ' rebuilds it as characters 7-10, then 4-5, then 1-2, so a text sort becomes
        ' chronological. For example, "05/03/2020" sorts as "20200305".
        sSql = "Select * from  NewPolicyMaster where " & StrQuery & " AgencyCode=? And Mid(Mode,1,1)='S' order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        cn = New OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(sSql, cn)
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Reader = cmd.ExecuteReader
        While Reader.Read
            Dim sstatuts As String
            ' Codes 1 and 2 become "Close" and code 3 becomes "Inforce". Any other code is shown
            ' unchanged and is counted in neither summary box.
            sstatuts = Reader.Item("StatusCode")
            If sstatuts = "1" Then
                sstatuts = "Close"
            End If
            If sstatuts = "2" Then
                sstatuts = "Close"
            End If
            If sstatuts = "3" Then
                sstatuts = "Inforce"
            End If
            FullCount = FullCount + 1
            Dim ArrayCus() As String
            ArrayCus = CusDetailsFull(dt, Reader.Item("PolCode"))
            Dim strPolicynumber As String = Reader.Item("PolicyNumber")
            ' Mid keeps only the first 20 characters of the holder's name.
            Dim strname As String = Mid(Reader.Item("CusName"), 1, 20)
            Dim strDOC As String = Reader.Item("DOC")
            Dim STRstatus As String = sstatuts
            ' The three fields are joined with dots, so a plan of 814, a term of 20 and a PPT of
            ' 20 give "814.20.20".
            Dim strPlanterm As String = Reader.Item("PlanCode") & "." & Reader.Item("Term") & "." & Reader.Item("PPT")
            Dim strssumaassured As String = Reader.Item("SumAssured")
            Dim strmode As String = Reader.Item("Mode")
            Dim stPremium As String = Reader.Item("Premium")
            Dim StrMobile As String = ArrayCus(6)
            Dim strAgencycode As String = Reader.Item("AgencyCode")
            ' The first of the eleven values is the unchecked checkbox in cell 0, followed by the
            ' ten columns used by the report.
            DataGridView1.Rows.Add(False, strPolicynumber, strname, strDOC, STRstatus, strPlanterm, strssumaassured, strmode, stPremium, StrMobile, strAgencycode)
        End While

        ' This catches the case where the count query found rows but the select returned none.
        If FullCount = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
        Else


        End If
        txtNoOfPolicies.Text = FullCount
        cn.Close()
        Dim Closed As Integer = 0
        Dim Inforce As Integer = 0
        ' The counts are read from grid column 4, so Closed plus Inforce can be less than the
        ' total when some status codes fall outside 1 to 3.
        For rw As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1(4, rw).Value = "Close" Then
                Closed = Closed + 1
            End If
            If DataGridView1(4, rw).Value = "Inforce" Then
                Inforce = Inforce + 1
            End If
        Next
        txtClosed.Text = Closed
        txtInforce.Text = Inforce
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' The search runs only at exactly nine characters, and KeyPress allows only digits. The
        ' first loop unchecks and blackens every row, so afterwards only the rows matching the
        ' number stay checked for Button3 and Button4. When several rows match, the grid scrolls
        ' to the last one.
        If TextBox1.Text.Length = 9 Then
            For rw As Integer = 0 To DataGridView1.RowCount - 1
                DataGridView1.Rows(rw).Cells(0).Value = False
                DataGridView1.Rows(rw).Cells(1).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(2).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(3).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(4).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(5).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(6).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(7).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(8).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(9).Style.ForeColor = Color.Black
                DataGridView1.Rows(rw).Cells(10).Style.ForeColor = Color.Black
            Next
            For rw As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(rw).Cells(1).Value = TextBox1.Text Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = rw
                    DataGridView1.Rows(rw).Cells(0).Value = True
                    DataGridView1.Rows(rw).Cells(1).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(2).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(3).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(4).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(5).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(6).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(7).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(8).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(9).Style.ForeColor = Color.Red
                    DataGridView1.Rows(rw).Cells(10).Style.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Code 8 is backspace and always passes. Any other key outside '0' to '9' (48 to 57) is
        ' discarded.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
        End If
    End Sub
End Class
