Imports System.Data.OleDb

''' <summary>
''' GeneratePresentation's "Risk Cover Summary" button: the year-by-year risk cover of the
''' presentation, read from the cash-flow sheet that Module5 filled (cashflowsheet).
''' </summary>
Public Class CashFlowDetails

    Private Sub CashFlowDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSql As String = "select xYear, xAge, xplancode, xAnnualisedPremium, xNaturalRiskCover, xAccidentRiskCover, xSBMatamount from cashflowsheet order by xyear"
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dataadapter As New OleDbDataAdapter(strSql, cn)
        Dim ds As New DataSet()
        dataadapter.Fill(ds, "cashflow")
        Me.DataGridView1.DataSource = ds.Tables(0)
        Me.DataGridView1.Columns(0).HeaderText = "Year"
        Me.DataGridView1.Columns(1).HeaderText = "Age"
        Me.DataGridView1.Columns(2).HeaderText = "Plan"
        Me.DataGridView1.Columns(3).HeaderText = "Premium"
        Me.DataGridView1.Columns(4).HeaderText = "Natural Risk Cover"
        Me.DataGridView1.Columns(5).HeaderText = "Accident Risk Cover"
        Me.DataGridView1.Columns(6).HeaderText = "SB / Maturity"
        dataadapter.Dispose()
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
