Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' Customer Services / OffLine F.U.P. Update: moves the first unpaid premium date (FUP) of a policy
''' in NewPolicyMaster on by hand, without the LIC portal. Picking a policy proposes the FUP one
''' premium period later (12, 6, 3 or 1 months by the first letter of Mode); Update stores the
''' date shown and today's date in FUPupdateDate.
''' </summary>
Public Class OLFUPUpdate

    Private Sub OLFUPUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        FillGrid()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        FillGrid()
    End Sub

    ''' <summary>
    ''' Lists the agency's policies whose number starts with the text in txtPolicy (all when empty).
    ''' </summary>
    Private Sub FillGrid()
        DataGridView1.Rows.Clear()
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select PolicyNumber, CusName, PlanCode, Mode, Premium, FUP from NewPolicyMaster where AgencyCode=? and PolicyNumber like ? order by PolicyNumber", cn)
        cmd.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        cmd.Parameters.AddWithValue("?", txtPolicy.Text & "%")
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        While rs.Read()
            DataGridView1.Rows.Add(Common.Null(rs("PolicyNumber")), Common.Null(rs("CusName")), Common.Null(rs("PlanCode")), Common.Null(rs("Mode")), Common.Null(rs("Premium")), Common.Null(rs("FUP")))
        End While
        rs.Close()
        rs = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' The due date one premium period after FUP, as dd/MM/yyyy; "" for a single premium or a FUP
    ''' that is not a date (such as 00/00/0000).
    ''' </summary>
    Public Shared Function NextFUP(ByVal FUP As String, ByVal Mode As String) As String
        Dim M As Integer = 0
        If Mid(Mode, 1, 1) = "Y" Then M = 12
        If Mid(Mode, 1, 1) = "H" Then M = 6
        If Mid(Mode, 1, 1) = "Q" Then M = 3
        If Mid(Mode, 1, 1) = "M" Then M = 1
        Dim d As DateTime
        If M = 0 OrElse Not DateTime.TryParseExact(FUP, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return ""
        Return d.AddMonths(M).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        txtPolicy.Text = DataGridView1(0, e.RowIndex).Value
        txtNewFUP.Text = NextFUP(DataGridView1(5, e.RowIndex).Value, DataGridView1(3, e.RowIndex).Value)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim d As DateTime
        If Not DateTime.TryParseExact(txtNewFUP.Text, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
            MsgBox("Please Enter the F.U.P. as dd/MM/yyyy", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        ' OLE DB binds "?" by position: FUP, FUPupdateDate, then the policy number.
        Dim cmd As New OleDbCommand("update NewPolicyMaster set FUP=?, FUPupdateDate=? Where PolicyNumber=?", cn)
        cmd.Parameters.AddWithValue("?", txtNewFUP.Text)
        cmd.Parameters.AddWithValue("?", Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        cmd.Parameters.AddWithValue("?", txtPolicy.Text)
        Dim n As Integer = cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        If n = 0 Then
            MsgBox("Policy Not Found.", MsgBoxStyle.Critical, m.strCompany)
        Else
            MsgBox("F.U.P. Updated.", MsgBoxStyle.Information, m.strCompany)
            FillGrid()
        End If
    End Sub
End Class
