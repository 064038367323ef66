' Fills a grid from the Partpayment table when the form loads, relabels and sizes its ten columns,
' and shows the row count in txtNoOfPolicies. Button1 later reads that count back and passes it
' with the grid and layout arrays to Pdfpages.Test, so the load must run first.
Imports System.Data.OleDb

Public Class Partpaymentreport

    Private Sub Partpaymentreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call datagridv2()
    End Sub

    Private Sub datagridv2()
        Dim sqlstr As String
        Dim cmd As OleDbCommand
        Dim dtadapt As OleDbDataAdapter
        Dim datatbl As DataTable
        Dim conobj As OleDbConnection

        ' The column order here fixes the indexes 0 to 9 used below; reordering the select changes
        ' which header and width each field gets.
        sqlstr = "select Ppolicy,PName,PCommDate,PFUP,PMode,PPremium,PPayDate,PBalance,PRebate,PAgentCode from Partpayment"
        conobj = New OleDbConnection(Module8.u.strConnAgent)
        cmd = New OleDbCommand(sqlstr, conobj)
        conobj.Open()
        dtadapt = New OleDbDataAdapter(cmd)
        datatbl = New DataTable
        dtadapt.Fill(datatbl)
        DataGridView2.DataSource = datatbl
        conobj.Close()

        ' Turning off the new-row placeholder before reading RowCount keeps the count equal to the
        ' table rows, so 12 rows show 12, not 13.
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.RowHeadersVisible = True
        DataGridView2.Columns(0).HeaderText = "Policy No."
        DataGridView2.Columns(0).Width = 70
        DataGridView2.Columns(1).HeaderText = "Name"
        DataGridView2.Columns(1).Width = 140
        DataGridView2.Columns(2).HeaderText = "Comm. Date"
        DataGridView2.Columns(2).Width = 80
        DataGridView2.Columns(3).HeaderText = "F.U.P"
        DataGridView2.Columns(3).Width = 80
        DataGridView2.Columns(4).HeaderText = "Mode"
        DataGridView2.Columns(4).Width = 80
        DataGridView2.Columns(5).HeaderText = "Premium"
        DataGridView2.Columns(5).Width = 80
        DataGridView2.Columns(6).HeaderText = "Pay Date"
        DataGridView2.Columns(6).Width = 80
        DataGridView2.Columns(7).HeaderText = "Balance"
        DataGridView2.Columns(7).Width = 90
        DataGridView2.Columns(8).HeaderText = "Rebate"
        DataGridView2.Columns(8).Width = 90
        DataGridView2.Columns(9).HeaderText = "Agency Code"
        DataGridView2.Columns(9).Width = 80

        txtNoOfPolicies.Text = DataGridView2.RowCount
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Val turns an empty box into 0. The arrays match by position: grid columns 0 to 9, ten x
        ' values rising from 50 to 700 and ten headings. The last array holds 13 strings, with
        ' "Total:" fourth.
        Pdfpages.Test(DataGridView2, Val(txtNoOfPolicies.Text), 10, New Integer() {0, 1, 2, _
          3, 4, 5, 6, 7, 8, 9}, New Integer() {50, 110, 290, 340, 390, 460, 530, 590, 630, _
          700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "D.O.C.", "F.U.P.", "Mode", "Premium", "Pay Date", "Balance", "Rebate", "Agency Code"}, _
          "Part Payment", "", New String() {"", "", "", "Total:", _
          "", "", "", "", "", "", "", "", ""})
    End Sub
End Class
