Imports System.Data.OleDb

''' <summary>
''' BDI's "Dating Back Rules" button: lists the dating-back rules (DatingBackIntTable) of the plan
''' shown in BDI, for single (S) and regular (R) premiums.
''' </summary>
Public Class DatingBackRules

    Private Sub DatingBackRules_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSql As String = "select plancode, mode, NormalNoInterestMonths, LeanMonthsWaiver, BDIrate from DatingBackIntTable where plancode=? order by mode"
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dataadapter As New OleDbDataAdapter(strSql, cn)
        dataadapter.SelectCommand.Parameters.AddWithValue("?", BDI.txtPlanCode.Text)
        Dim ds As New DataSet()
        dataadapter.Fill(ds, "rules")
        Me.DataGridView1.DataSource = ds.Tables(0)
        Me.DataGridView1.Columns(0).HeaderText = "Plan"
        Me.DataGridView1.Columns(1).HeaderText = "Mode (S/R)"
        Me.DataGridView1.Columns(2).HeaderText = "Months Without Interest"
        Me.DataGridView1.Columns(3).HeaderText = "Months Waived (Apr, May, Jul, Aug)"
        Me.DataGridView1.Columns(4).HeaderText = "Interest Rate"
        dataadapter.Dispose()
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
