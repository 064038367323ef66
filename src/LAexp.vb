Imports System.Data.OleDb

''' <summary>
''' Mainpr's "Loyalty Additions" button for plan 809: lists the loyalty-addition rates of the plan
''' (LAtable) by policy duration, for maturity (M) and death (D) claims.
''' </summary>
Public Class LAexp

    Private Sub LAexp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSql As String = "select duration, MorD, LA from LAtable where plan=? order by MorD, duration"
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dataadapter As New OleDbDataAdapter(strSql, cn)
        dataadapter.SelectCommand.Parameters.AddWithValue("?", 809)
        Dim ds As New DataSet()
        dataadapter.Fill(ds, "LA")
        Me.DataGridView1.DataSource = ds.Tables(0)
        Me.DataGridView1.Columns(0).HeaderText = "Policy Year"
        Me.DataGridView1.Columns(1).HeaderText = "Maturity / Death"
        Me.DataGridView1.Columns(2).HeaderText = "Loyalty Addition (per 1000 SA)"
        dataadapter.Dispose()
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
