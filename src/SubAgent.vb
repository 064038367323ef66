Imports System.Data.OleDb

''' <summary>
''' Masters / Sub Agent: the sub-agent register (NewSubAgentMaster) that the premium calendar and
''' the policy details group policies by (NewPolicyMaster.CusSubAgentCode). New codes come from
''' Common.CountNextValue ("SA1", "SA2", ...).
''' </summary>
Public Class SubAgent

    Private Sub SubAgent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
        txtCode.Text = Common.CountNextValue("NewSubAgentMaster")
    End Sub

    Private Sub FillGrid()
        DataGridView1.Rows.Clear()
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select * from NewSubAgentMaster order by SACode asc", cn)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        While rs.Read()
            DataGridView1.Rows.Add(Common.Null(rs("SACode")), Common.Null(rs("SAName")), Common.Null(rs("SAAdd1")), Common.Null(rs("SAAdd2")), Common.Null(rs("SAAdd3")), Common.Null(rs("SAMob")), Common.Null(rs("SAEmail")))
        End While
        rs.Close()
        rs = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    Private Sub ClearFields()
        txtCode.Text = Common.CountNextValue("NewSubAgentMaster")
        txtName.Text = ""
        txtAdd1.Text = ""
        txtAdd2.Text = ""
        txtAdd3.Text = ""
        txtMobile.Text = ""
        txtEmail.Text = ""
    End Sub

    ''' <summary>
    ''' Returns 1 when the code in txtCode is already in NewSubAgentMaster, otherwise 0.
    ''' </summary>
    Private Function CheckCode() As Integer
        Dim OuT As Integer = 0
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select count(*) from NewSubAgentMaster where SACode=?", cn)
        cmd.Parameters.AddWithValue("?", txtCode.Text)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        If rs.Read() Then
            If CInt("" & rs.Item(0)) > 0 Then OuT = 1
        End If
        rs.Close()
        rs = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        Return OuT
    End Function

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearFields()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtName.Text = "" Then
            MsgBox("Please Enter Sub Agent Name", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        Dim sql As String
        ' A code already saved is updated; a new one is inserted. The parameters bind by position,
        ' so both statements take the values in the same order and the code last.
        If CheckCode() = 1 Then
            sql = "update NewSubAgentMaster set SAName=?, SAAdd1=?, SAAdd2=?, SAAdd3=?, SAMob=?, SAEmail=? where SACode=?"
        Else
            sql = "insert into NewSubAgentMaster (SAName, SAAdd1, SAAdd2, SAAdd3, SAMob, SAEmail, SACode) values (?,?,?,?,?,?,?)"
        End If
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("?", txtName.Text)
        cmd.Parameters.AddWithValue("?", txtAdd1.Text)
        cmd.Parameters.AddWithValue("?", txtAdd2.Text)
        cmd.Parameters.AddWithValue("?", txtAdd3.Text)
        cmd.Parameters.AddWithValue("?", txtMobile.Text)
        cmd.Parameters.AddWithValue("?", txtEmail.Text)
        cmd.Parameters.AddWithValue("?", txtCode.Text)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        MsgBox("Record Saved", MsgBoxStyle.Information, m.strCompany)
        FillGrid()
        ClearFields()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If CheckCode() = 0 Then Exit Sub
        If MsgBox("Delete Sub Agent " & txtCode.Text & "?", MsgBoxStyle.YesNo, m.strCompany) = MsgBoxResult.No Then Exit Sub
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("delete from NewSubAgentMaster where SACode=?", cn)
        cmd.Parameters.AddWithValue("?", txtCode.Text)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        FillGrid()
        ClearFields()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        txtCode.Text = DataGridView1(0, e.RowIndex).Value
        txtName.Text = DataGridView1(1, e.RowIndex).Value
        txtAdd1.Text = DataGridView1(2, e.RowIndex).Value
        txtAdd2.Text = DataGridView1(3, e.RowIndex).Value
        txtAdd3.Text = DataGridView1(4, e.RowIndex).Value
        txtMobile.Text = DataGridView1(5, e.RowIndex).Value
        txtEmail.Text = DataGridView1(6, e.RowIndex).Value
    End Sub
End Class
