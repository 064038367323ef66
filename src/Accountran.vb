' Maintains bank transaction records in the Bank_Transaction table through a form. Text boxes hold
' one transaction's nine fields, and DataGridView1 lists every stored transaction. On load the
' grid is filled, Cid gets the next account code from AccuontEntry, and the Acno list is filled
' with account names. Save inserts the fields as a new row, Button4 overwrites the grid's current
' row with them, and Button6 deletes that row after confirmation; each then reloads the grid.
' Clicking a grid row copies its values back into the text boxes. The update and delete find their
' row by matching all nine grid cells, so they depend on the column order set by datagridv2.
Imports System.Data.OleDb

Public Class Accountran
    Private Sub Accountran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datagridv2()
        ' Cid shows the code the next AccuontEntry row would get, for example CC8 when the highest
        ' existing number is 7.
        Cid.Text = CountNextValue("AccuontEntry")
        AddAccounts()
    End Sub
    ''' <summary>
    ''' Fills the Acno drop-down with every AccName in AccuontEntry, sorted, and selects the first
    ''' so Acno.Text is not empty when any account exists. Items are appended, so a second call
    ''' would list the names twice.
    ''' </summary>
    Private Sub AddAccounts()
        Dim strSql As String
        Dim PiCmdI As OleDbCommand
        Dim cnSql As New OleDbConnection(m.strConnAgent)
        If cnSql.State = ConnectionState.Closed Then cnSql.Open()
        strSql = "select AccName from AccuontEntry order by AccName"
        PiCmdI = New OleDbCommand(strSql, cnSql)
        Dim dr As OleDbDataReader
        dr = PiCmdI.ExecuteReader
        While dr.Read
            Acno.Items.Add(dr.Item("AccName"))
        End While
        If Acno.Items.Count > 0 Then Acno.SelectedIndex = 0
        dr.Close()
        dr = Nothing
        PiCmdI.Dispose()
        PiCmdI = Nothing
        cnSql.Close()
        cnSql.Dispose()
        cnSql = Nothing
    End Sub
    ''' <summary>
    ''' Builds a table's next code as a prefix plus one more than the largest number in its code
    ''' field. Only AccuontEntry is mapped here, to field Cid with prefix CC.
    ''' </summary>
    Public Function CountNextValue(ByVal tblName As String) As String
        Dim fldName As String = ""
        Dim prefix As String = ""
        If tblName = "AccuontEntry" Then fldName = "Cid"
        If tblName = "AccuontEntry" Then prefix = "CC"
        Dim pos As Integer = 0
        Dim PiCmdI As OleDbCommand
        Dim cnSql As New OleDbConnection(u.strConnAgent)
        If cnSql.State = ConnectionState.Closed Then cnSql.Open()
        ' Mid(...,3,8) skips the two prefix characters and takes up to eight digits, and val turns
        ' them into a number, so Max compares numerically and CC10 beats CC9.
        PiCmdI = New OleDbCommand("select count(*), Max(val(Mid(" & fldName & ",3,8))) from  " & tblName, cnSql)
        Dim dr As OleDbDataReader = PiCmdI.ExecuteReader
        If dr.Read Then
            If dr.HasRows Then
                pos = CStr("" & dr.Item(0))
                ' An empty table yields 1, so the first code is CC1. Otherwise the result is the
                ' maximum plus one: codes CC1, CC2 and CC7 give count 3, max 7 and CC8. The count
                ' only tests for emptiness, so gaps are never reused.
                If pos = 0 Then
                    pos = 1
                Else
                    pos = CStr("" & dr.Item(1)) + 1
                End If
            End If
        End If
        dr.Close()
        dr = Nothing
        PiCmdI.Dispose()
        PiCmdI = Nothing
        cnSql.Close()
        cnSql.Dispose()
        cnSql = Nothing
        Dim countnum As String = prefix & pos
        countnum = countnum
        Return countnum
    End Function

    ''' <summary>
    ''' Inserts the form's values as a new transaction, then reloads the grid so the new row
    ''' appears.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        SavedPolMaster()
        datagridv2()
    End Sub
    Private Sub SavedPolMaster()

        Dim strSql As String = ""
        Dim PiCmdI As OleDbCommand
        ' OleDb binds ? markers by position, not by the @ names, so the nine AddWithValue calls
        ' below must stay in the same order as this column list.
        strSql = "insert into Bank_Transaction (Acno, Cname, Bname, Ttype, Datet, cheqno, Cheqparty, Cheqdetail, Tremark)values("
        strSql = strSql & "?,?,?,?,?,?,?,?,?)"
        Dim cnSql As New OleDbConnection(u.strConnAgent)
        If cnSql.State = ConnectionState.Closed Then cnSql.Open()
        PiCmdI = New OleDbCommand(strSql, cnSql)
        PiCmdI.Parameters.AddWithValue("@Acno", Acno.Text)
        PiCmdI.Parameters.AddWithValue("@Cname", Cname.Text)
        PiCmdI.Parameters.AddWithValue("@Bname", Bname.Text)
        PiCmdI.Parameters.AddWithValue("@Ttype", Type2.Text)
        PiCmdI.Parameters.AddWithValue("@Datet", Datetww.Text)
        PiCmdI.Parameters.AddWithValue("@cheqno", cheqno.Text)
        PiCmdI.Parameters.AddWithValue("@Cheqparty", Cheqparty.Text)
        PiCmdI.Parameters.AddWithValue("@Cheqdetail", Cheqdetail.Text)
        PiCmdI.Parameters.AddWithValue("@Tremark", remark.Text)
        ' The Finally releases the command and connection even if the insert throws. The exception
        ' still propagates, so the success message shows only after a completed insert.
        Try
            PiCmdI.ExecuteNonQuery()
        Finally
            PiCmdI.Dispose()
            PiCmdI = Nothing
            cnSql.Close()
            cnSql.Dispose()
            cnSql = Nothing
        End Try
        MsgBox("Record Saved Successfully")
    End Sub
    ''' <summary>
    ''' Reloads all Bank_Transaction rows into a new DataTable bound to the grid, then sets captions
    ''' and widths by column index. The index order 0 to 8 follows the select list, and the cell
    ''' click, update and delete code rely on it.
    ''' </summary>
    Private Sub datagridv2()
        Dim strsql As String
        strsql = "select Acno,Cname,Bname,Ttype,Datet,cheqno,Cheqparty,Cheqdetail,Tremark from Bank_Transaction"
        Dim dbConn As New OleDbConnection(u.strConnAgent)
        Dim dbcmd As New OleDbCommand(strsql, dbConn)
        dbConn.Open()
        Dim adp As New OleDbDataAdapter(dbcmd)
        Dim dt2 As New DataTable
        adp.Fill(dt2)
        DataGridView1.DataSource = dt2
        dbConn.Close()
        DataGridView1.AllowUserToAddRows = False ' This prevents an empty row in the datagrid
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.RowHeadersVisible = True 'This shows the pointer on the selected row
        DataGridView1.Columns(0).HeaderText = "Account Number"
        DataGridView1.Columns(0).Width = 70
        ' Column 1 holds Cname but is captioned as a mobile number.
        DataGridView1.Columns(1).HeaderText = "Mobile Number"
        DataGridView1.Columns(1).Width = 90
        DataGridView1.Columns(2).HeaderText = "Bank Name"
        DataGridView1.Columns(2).Width = 100
        DataGridView1.Columns(3).HeaderText = "Type"
        DataGridView1.Columns(3).Width = 100
        DataGridView1.Columns(4).HeaderText = "Date"
        DataGridView1.Columns(4).Width = 90
        DataGridView1.Columns(5).HeaderText = "Cheque No"
        DataGridView1.Columns(5).Width = 100
        DataGridView1.Columns(6).HeaderText = "Cheque Party"
        DataGridView1.Columns(6).Width = 130
        DataGridView1.Columns(7).HeaderText = "Cheque Details"
        DataGridView1.Columns(7).Width = 100
        DataGridView1.Columns(8).HeaderText = "Remarks"
        DataGridView1.Columns(8).Width = 100
    End Sub
    ''' <summary>
    ''' Copies the clicked row into the text boxes so it can be edited and saved with Button4 or
    ''' removed with Button6.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim RowClicked As Integer = DataGridView1.CurrentCell.RowIndex
        Dim Aname As String = DataGridView1.Item(0, RowClicked).Value
        AllDetails2(Aname)
        ' The fields are then set from the clicked row itself, in the column order of datagridv2.
        Acno.Text = "" & DataGridView1.Item(0, RowClicked).Value
        Cname.Text = "" & DataGridView1.Item(1, RowClicked).Value
        Bname.Text = "" & DataGridView1.Item(2, RowClicked).Value
        Type2.Text = "" & DataGridView1.Item(3, RowClicked).Value
        Datetww.Text = "" & DataGridView1.Item(4, RowClicked).Value
        cheqno.Text = "" & DataGridView1.Item(5, RowClicked).Value
        Cheqparty.Text = "" & DataGridView1.Item(6, RowClicked).Value
        Cheqdetail.Text = "" & DataGridView1.Item(7, RowClicked).Value
        remark.Text = "" & DataGridView1.Item(8, RowClicked).Value
    End Sub
    ''' <summary>
    ''' Reads every transaction with the given Acno and writes each one's fields into the text boxes
    ''' in turn.
    ''' </summary>
    Private Sub AllDetails2(ByVal Aname As String)
        Dim strSql As String = ""
        strSql = "select * from Bank_Transaction where Acno=?"
        Dim dr As OleDbDataReader = Nothing
        Dim cnSql As New OleDbConnection(u.strConnAgent)
        If cnSql.State = ConnectionState.Closed Then cnSql.Open()
        Dim PiCmd2 As OleDbCommand = New OleDbCommand(strSql, cnSql)
        PiCmd2.Parameters.AddWithValue("@Acno", Aname)
        dr = PiCmd2.ExecuteReader
        ' Several rows can share one Acno. The fields end up holding the last row read, which may
        ' not be the row that was clicked, so DataGridView1_CellClick sets them again afterwards.
        While dr.Read
            Acno.Text = dr.Item("Acno")
            Cname.Text = dr.Item("Cname")
            Bname.Text = dr.Item("Bname")
            Type2.Text = dr.Item("Ttype")
            Datetww.Text = dr.Item("Datet")
            cheqno.Text = dr.Item("cheqno")
            Cheqparty.Text = dr.Item("Cheqparty")
            Cheqdetail.Text = dr.Item("Cheqdetail")
            remark.Text = dr.Item("Tremark")
        End While
        PiCmd2.Dispose()
        PiCmd2 = Nothing
        cnSql.Close()
        cnSql.Dispose()
        cnSql = Nothing
    End Sub

    ''' <summary>
    ''' Updates the current grid row from the text boxes, then reloads the grid.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SaveOrUpdateClient()
        datagridv2()
    End Sub
    Private Sub SaveOrUpdateClient()
        ' An empty Acno, or an empty grid, skips the update silently, with no message.
        If Acno.Text <> "" AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            Dim strSql As String = ""
            ' The statement has eighteen markers, nine SET values followed by nine WHERE values,
            ' all bound by position.
            strSql = "update Bank_Transaction set Acno=?" _
            & ", Cname=?" _
            & ", Bname=?" _
            & ", Ttype=?" _
            & ", Datet=?" _
            & ", cheqno=?" _
            & ", Cheqparty=?" _
            & ", Cheqdetail=?" _
            & ",Tremark=?" _
            & " Where Acno=? and Cname=? and Bname=? and Ttype=? and Datet=? and cheqno=? and Cheqparty=? and Cheqdetail=? and Tremark=?"
            Dim cnSql As New OleDbConnection(u.strConnAgent)
            If cnSql.State = ConnectionState.Closed Then cnSql.Open()
            Dim PiCmdI As OleDbCommand = New OleDbCommand(strSql, cnSql)
            ' These nine SET values come from the text boxes. They must be added before the WHERE
            ' values, in the SET column order.
            PiCmdI.Parameters.AddWithValue("@Acno", Acno.Text)
            PiCmdI.Parameters.AddWithValue("@Cname", Cname.Text)
            PiCmdI.Parameters.AddWithValue("@Bname", Bname.Text)
            PiCmdI.Parameters.AddWithValue("@Ttype", Type2.Text)
            PiCmdI.Parameters.AddWithValue("@Datet", Datetww.Text)
            PiCmdI.Parameters.AddWithValue("@cheqno", cheqno.Text)
            PiCmdI.Parameters.AddWithValue("@Cheqparty", Cheqparty.Text)
            PiCmdI.Parameters.AddWithValue("@Cheqdetail", Cheqdetail.Text)
            PiCmdI.Parameters.AddWithValue("@Tremark", remark.Text)
            ' The WHERE markers take the grid row that was clicked, as it stands in the table, so
            ' only that transaction is overwritten and the account's other transactions stay.
            For i As Integer = 0 To 8
                ' Cells(i) follows the grid column order, which matches the WHERE column order
                ' from Acno to Tremark. Rows that are identical in all nine columns are all
                ' changed together.
                PiCmdI.Parameters.AddWithValue("@Where" & i, DataGridView1.CurrentRow.Cells(i).Value)
            Next
            PiCmdI.ExecuteNonQuery()
            cnSql.Close()
            cnSql.Dispose()
            cnSql = Nothing
            MsgBox("Record Update Successfully")
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current grid row after a Yes/No prompt titled with u.strCompany. Choosing No, or
    ''' having no Acno text or no current row, deletes nothing.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Acno.Text <> "" AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            Dim yy As MsgBoxResult = MsgBox("Do you want to delete record ?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), u.strCompany)
            If yy = MsgBoxResult.Yes Then
                Dim Cnsql As New OleDbConnection(u.strConnAgent)
                Cnsql.Open()
                ' This removes the transaction row selected in the grid, not the account's others.
                Dim PiCmd As New OleDbCommand("delete from Bank_Transaction where Acno=? and Cname=? and Bname=? and Ttype=? and Datet=? and cheqno=? and Cheqparty=? and Cheqdetail=? and Tremark=?", Cnsql)
                For i As Integer = 0 To 8
                    ' Each cell binds to the matching marker in column order, so the row is found
                    ' by all nine values, and identical duplicate rows are all removed.
                    PiCmd.Parameters.AddWithValue("@Where" & i, DataGridView1.CurrentRow.Cells(i).Value)
                Next
                PiCmd.ExecuteNonQuery()
                PiCmd.Dispose()
                Cnsql.Close()
                Cnsql.Dispose()
                Cnsql = Nothing
                MsgBox("Delete Record Successfully.......", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, u.strCompany)
            End If
        End If
        ' The grid is reloaded whether or not a row was deleted.
        datagridv2()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
        datagridv2()
    End Sub
End Class
