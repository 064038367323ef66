Imports System.Data.OleDb

''' <summary>
''' Masters / Loan Detail: the loans taken on the agent's policies (LoanMaster), which loanInterest
''' lists and works the interest of. The policy is picked from NewPolicyMaster, which gives the name
''' and DOC; the loan date and the broken-period interest (BPI) due date are kept both as dd/MM/yyyy
''' text and as day, month and year. New ids are the highest LMid plus one.
''' </summary>
Public Class Loan

    Private Sub Loan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select PolicyNumber from NewPolicyMaster order by PolicyNumber", cn)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        While rs.Read()
            ComboPolicyNo.Items.Add(Common.Null(rs("PolicyNumber")))
        End While
        rs.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        FillGrid()
        ClearFields()
    End Sub

    Private Sub FillGrid()
        DataGridView1.Rows.Clear()
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select * from LoanMaster order by LMPolicyNumber", cn)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        While rs.Read()
            DataGridView1.Rows.Add(Common.Null(rs("LMid")), Common.Null(rs("LMPolicyNumber")), Common.Null(rs("LMname")), Common.Null(rs("LMLoanAmount")), Common.Null(rs("LMlirate")),
                                   Common.Null(rs("LMDDMMYYYY")), Common.Null(rs("LMdocDDMMYYYY")), Common.Null(rs("LMnxtDDMMYYYY")), Common.Null(rs("LMbpiAmtDue")))
        End While
        rs.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    Private Sub ClearFields()
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select max(val(LMid)) from LoanMaster", cn)
        txtId.Text = CStr(Val("" & cmd.ExecuteScalar()) + 1)
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        ComboPolicyNo.SelectedIndex = -1
        txtName.Text = ""
        txtLoanAmount.Text = ""
        txtRate.Text = ""
        txtBPIAmount.Text = ""
        DTPDOC.Value = Today
        DTPLoanDate.Value = Today
        DTPBPIDue.Value = Today
    End Sub

    ''' <summary>
    ''' Returns 1 when the id in txtId is already in LoanMaster, otherwise 0.
    ''' </summary>
    Private Function CheckId() As Integer
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select count(*) from LoanMaster where LMid=?", cn)
        cmd.Parameters.AddWithValue("?", txtId.Text)
        Dim OuT As Integer = If(CInt("" & cmd.ExecuteScalar()) > 0, 1, 0)
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        Return OuT
    End Function

    ''' <summary>
    ''' The picked policy's name and DOC (dd/MM/yyyy text in NewPolicyMaster).
    ''' </summary>
    Private Sub ComboPolicyNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPolicyNo.SelectedIndexChanged
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select CusName, DOC from NewPolicyMaster where PolicyNumber=?", cn)
        cmd.Parameters.AddWithValue("?", ComboPolicyNo.Text)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        If rs.Read() Then
            txtName.Text = Common.Null(rs("CusName"))
            If IsDate(Common.Null(rs("DOC"))) Then DTPDOC.Value = CDate(rs("DOC"))
        End If
        rs.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearFields()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If ComboPolicyNo.Text = "" Or Val(txtLoanAmount.Text) <= 0 Then
            MsgBox("Please Enter Policy Number and Loan Amount", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        Dim sql As String
        ' An id already saved is updated; a new one is inserted. The parameters bind by position,
        ' so both statements take the values in the same order and the id last.
        If CheckId() = 1 Then
            sql = "update LoanMaster set LMPolicyNumber=?, LMname=?, LMLoanAmount=?, LMlirate=?, LMDDMMYYYY=?, LMloandateDD=?, LMloandateMM=?, LMloandateyyyy=?, " &
                  "LMdocDDMMYYYY=?, LMdocdd=?, LMDOCMM=?, LMdocyyyy=?, LMnxtDDMMYYYY=?, LMBPIdueDD=?, LMBPIdueMM=?, LMBPIdueYYYY=?, LMbpiAmtDue=? where LMid=?"
        Else
            sql = "insert into LoanMaster (LMPolicyNumber, LMname, LMLoanAmount, LMlirate, LMDDMMYYYY, LMloandateDD, LMloandateMM, LMloandateyyyy, " &
                  "LMdocDDMMYYYY, LMdocdd, LMDOCMM, LMdocyyyy, LMnxtDDMMYYYY, LMBPIdueDD, LMBPIdueMM, LMBPIdueYYYY, LMbpiAmtDue, LMid) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        End If
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("?", ComboPolicyNo.Text)
        cmd.Parameters.AddWithValue("?", txtName.Text)
        cmd.Parameters.AddWithValue("?", Val(txtLoanAmount.Text))
        cmd.Parameters.AddWithValue("?", Val(txtRate.Text))
        cmd.Parameters.AddWithValue("?", DTPLoanDate.Value.ToString("dd/MM/yyyy"))
        cmd.Parameters.AddWithValue("?", DTPLoanDate.Value.Day)
        cmd.Parameters.AddWithValue("?", DTPLoanDate.Value.Month)
        cmd.Parameters.AddWithValue("?", DTPLoanDate.Value.Year)
        cmd.Parameters.AddWithValue("?", DTPDOC.Value.ToString("dd/MM/yyyy"))
        cmd.Parameters.AddWithValue("?", DTPDOC.Value.Day)
        cmd.Parameters.AddWithValue("?", DTPDOC.Value.Month)
        cmd.Parameters.AddWithValue("?", DTPDOC.Value.Year)
        cmd.Parameters.AddWithValue("?", DTPBPIDue.Value.ToString("dd/MM/yyyy"))
        cmd.Parameters.AddWithValue("?", DTPBPIDue.Value.Day)
        cmd.Parameters.AddWithValue("?", DTPBPIDue.Value.Month)
        cmd.Parameters.AddWithValue("?", DTPBPIDue.Value.Year)
        cmd.Parameters.AddWithValue("?", Val(txtBPIAmount.Text))
        cmd.Parameters.AddWithValue("?", txtId.Text)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        MsgBox("Record Saved", MsgBoxStyle.Information, m.strCompany)
        FillGrid()
        ClearFields()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If CheckId() = 0 Then Exit Sub
        If MsgBox("Delete Loan " & txtId.Text & " of Policy " & ComboPolicyNo.Text & "?", MsgBoxStyle.YesNo, m.strCompany) <> MsgBoxResult.Yes Then Exit Sub
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("delete from LoanMaster where LMid=?", cn)
        cmd.Parameters.AddWithValue("?", txtId.Text)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        FillGrid()
        ClearFields()
    End Sub

    Private Sub btnInterest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInterest.Click
        loanInterest.Show()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        txtId.Text = DataGridView1(0, e.RowIndex).Value
        ComboPolicyNo.Text = DataGridView1(1, e.RowIndex).Value
        txtName.Text = DataGridView1(2, e.RowIndex).Value
        txtLoanAmount.Text = DataGridView1(3, e.RowIndex).Value
        txtRate.Text = DataGridView1(4, e.RowIndex).Value
        DTPLoanDate.Value = CDate(DataGridView1(5, e.RowIndex).Value)
        DTPDOC.Value = CDate(DataGridView1(6, e.RowIndex).Value)
        DTPBPIDue.Value = CDate(DataGridView1(7, e.RowIndex).Value)
        txtBPIAmount.Text = DataGridView1(8, e.RowIndex).Value
    End Sub
End Class
