' Lets the user pick a policy from NewPolicyMaster, copy its details into the form's text boxes,
' and store them with payment fields as a row of the Partpayment table, which DataGridView2 lists
' and from which rows can be reloaded, updated or deleted. The text boxes are the shared state:
' AllDetails and AllDetails2 fill them, and SavedPolMaster, SaveOrUpdateClient and the delete
' handler read them. CCode carries the row's customer code. CountNextValue sets it to the next
' free code on load, after Clear and after each save, while AllDetails2 replaces it with a stored
' code. Each database call opens its own connection from u.strConnAgent rather than sharing one.
Imports System.Data.OleDb
Public Class partpayment

    ''' <summary>
    ''' Binds every NewPolicyMaster row to DataGridView1, then labels and sizes the columns by
    ''' index, so the indexes follow the order of the select list. Moving a field in the query
    ''' shifts every header and changes what DataGridView1_CellClick reads from column 0.
    ''' </summary>
    Private Sub datagridv()
        Dim Sql As String
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dtable As DataTable
        Dim Strcomm As OleDbConnection
        Sql = "select PolicyNumber,CusName,PlanCode,Term,PPT,Mode,Premium,DOC,FUP from NewPolicyMaster"
        Strcomm = New OleDbConnection(u.strConnAgent)
        cmd = New OleDbCommand(Sql, Strcomm)
        Strcomm.Open()
        da = New OleDbDataAdapter(cmd)
        dtable = New DataTable
        da.Fill(dtable)
        ' Setting DataSource regenerates the grid's columns, which is why the headers and widths
        ' are applied after binding and again on every reload.
        DataGridView1.DataSource = dtable
        Strcomm.Close()
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.RowHeadersVisible = True
        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(0).Width = 70
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(1).Width = 140
        DataGridView1.Columns(2).HeaderText = "Plan"
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).HeaderText = "Term"
        DataGridView1.Columns(3).Width = 40
        DataGridView1.Columns(4).HeaderText = "PPT"
        DataGridView1.Columns(4).Width = 40
        DataGridView1.Columns(5).HeaderText = "Mode"
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).HeaderText = "Premium"
        DataGridView1.Columns(6).Width = 60
        DataGridView1.Columns(7).HeaderText = "DOC"
        DataGridView1.Columns(7).Width = 70
        DataGridView1.Columns(8).HeaderText = "FUP"
        DataGridView1.Columns(8).Width = 70

    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim i As Integer
        ' The row comes from the current cell rather than from e. Column 0 holds PolicyNumber
        ' because datagridv and both search methods select it first.
        i = DataGridView1.CurrentCell.RowIndex

        Dim valName As String = CType(DataGridView1.Item(0, i).Value, String)
        Dim ValPolicy As String = valName
        ' Only policy fields are copied, and CCode keeps the fresh code set by Clear in
        ' Psearch_Click, so saving now inserts a new part-payment row for this policy.
        AllDetails(ValPolicy)
        Panel2.Visible = False
    End Sub
    ''' <summary>
    ''' Copies one policy's fields into the form by exact policy number. A Nothing argument is sent
    ''' as an empty string. If several rows share the number the last one read wins; if none match,
    ''' the boxes keep their values. CCode and the payment boxes are not touched.
    ''' </summary>
    Private Sub AllDetails(ByVal a As String)
        Dim strsql As String
        Dim Strcomm As OleDbConnection
        Dim odbCmd As OleDbCommand
        Dim dataR As OleDbDataReader
        strsql = "select * from NewPolicyMaster where PolicyNumber=?"
        Strcomm = New OleDbConnection(u.strConnAgent)
        If Strcomm.State = ConnectionState.Closed Then
            Strcomm.Open()
        End If
        odbCmd = New OleDbCommand(strsql, Strcomm)
        ' OleDb binds ? placeholders by position, so the parameter name is only a label.
        odbCmd.Parameters.AddWithValue("@PolicyNumber", If(a, ""))
        dataR = odbCmd.ExecuteReader
        While dataR.Read
            ' Each assignment converts the column value to text implicitly; a DBNull in any of
            ' these columns raises an exception here and stops the copy part way.
            PName.Text = dataR("CusName")
            Ppolicy.Text = dataR("PolicyNumber")
            Pplan.Text = dataR("PlanCode")
            Pterm.Text = dataR("Term")
            Pppt.Text = dataR("PPT")
            PCommDate.Text = dataR("DOC")
            PFUP.Text = dataR("FUP")
            PMode.Text = dataR("Mode")
            PPremium.Text = dataR("Premium")

        End While
        odbCmd.Dispose()
        odbCmd = Nothing
        Strcomm.Close()
        Strcomm.Dispose()
        Strcomm = Nothing
    End Sub
    ''' <summary>
    ''' Loads a saved part payment back into the form by its customer code.
    ''' </summary>
    Private Sub AllDetails2(ByVal a As String)
        Dim strsql As String
        Dim Strcomm As OleDbConnection
        Dim odbCmd As OleDbCommand
        Dim dataR As OleDbDataReader
        strsql = "select * from Partpayment where Cid=?"
        Strcomm = New OleDbConnection(u.strConnAgent)
        If Strcomm.State = ConnectionState.Closed Then
            Strcomm.Open()
        End If
        odbCmd = New OleDbCommand(strsql, Strcomm)
        odbCmd.Parameters.AddWithValue("@Cid", If(a, ""))
        dataR = odbCmd.ExecuteReader
        ' Rows are matched by customer code. If none match, the fields keep their earlier values.
        While dataR.Read
            ' Unlike AllDetails, this overwrites CCode with the stored code, so a following update
            ' or delete targets this row.
            CCode.Text = dataR("Cid")
            PName.Text = dataR("PName")
            Ppolicy.Text = dataR("Ppolicy")
            Pplan.Text = dataR("Pplan")
            Pterm.Text = dataR("Pterm")
            Pppt.Text = dataR("Pppt")
            PCommDate.Text = dataR("PCommDate")
            PFUP.Text = dataR("PFUP")
            PMode.Text = dataR("PMode")
            PPremium.Text = dataR("PPremium")
            PPayDate.Text = dataR("PPayDate")
            PBalance.Text = dataR("PBalance")
            PAmtDeposit.Text = dataR("PAmtDeposit")
            PRebate.Text = dataR("PRebate")
            PAgentCode.Text = dataR("PAgentCode")
            POtherDetails.Text = dataR("POtherDetails")

        End While
        odbCmd.Dispose()
        odbCmd = Nothing
        Strcomm.Close()
        Strcomm.Dispose()
        Strcomm = Nothing
    End Sub
    ''' <summary>
    ''' CCode is set to the next customer code so it is ready for the following save.
    ''' </summary>
    Private Sub Clear()
        CCode.Text = CountNextValue("Partpayment")
        PName.Text = ""

        Ppolicy.Text = ""
        PCommDate.Text = ""
        PFUP.Text = ""
        Pplan.Text = ""
        Pterm.Text = ""
        Pppt.Text = ""
        PMode.Text = ""
        PPremium.Text = ""
        ' Payment boxes are emptied because AllDetails never sets them and would otherwise leave
        ' values from an earlier record in place for the next insert.
        PPayDate.Text = ""
        PBalance.Text = ""
        PAmtDeposit.Text = ""
        PRebate.Text = ""
        PAgentCode.Text = ""
        POtherDetails.Text = ""

    End Sub
    ''' <summary>
    ''' Clearing first puts a fresh code in CCode and empties the payment boxes before a policy is
    ''' picked; the full list is then reloaded and the search panel shown.
    ''' </summary>
    Private Sub Psearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Psearch.Click
        Clear()
        datagridv()
        Panel2.Visible = True
    End Sub
    'search by name
    Private Sub datagridvByName(ByVal cnames As String)
        Dim Sql As String
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dtable As DataTable
        Dim Strcomm As OleDbConnection
        Sql = "select PolicyNumber,CusName,PlanCode,Term,PPT,Mode,Premium,DOC,FUP from NewPolicyMaster where CusName Like ? order by CusName"
        Strcomm = New OleDbConnection(u.strConnAgent)
        cmd = New OleDbCommand(Sql, Strcomm)
        ' Passing the pattern as a parameter means a quote typed in the box is matched as text
        ' instead of ending the SQL string.
        cmd.Parameters.AddWithValue("@CusName", "%" & cnames & "%")
        Strcomm.Open()
        da = New OleDbDataAdapter(cmd)
        dtable = New DataTable
        da.Fill(dtable)
        DataGridView1.DataSource = dtable
        Strcomm.Close()
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.RowHeadersVisible = True
        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(2).HeaderText = "Plan"
        DataGridView1.Columns(3).HeaderText = "Term"
        DataGridView1.Columns(4).HeaderText = "PPT"
        DataGridView1.Columns(5).HeaderText = "Mode"
        DataGridView1.Columns(6).HeaderText = "Premium"
        DataGridView1.Columns(7).HeaderText = "DOC"
        DataGridView1.Columns(8).HeaderText = "FUP"

    End Sub
    'search by policy No
    Private Sub datagridvBypolno(ByVal polno As String)
        Dim Sql As String
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dtable As DataTable
        Dim Strcomm As OleDbConnection
        Sql = "select PolicyNumber,CusName,PlanCode,Term,PPT,Mode,Premium,DOC,FUP from NewPolicyMaster where PolicyNumber Like ? order by PolicyNumber  "
        Strcomm = New OleDbConnection(u.strConnAgent)
        cmd = New OleDbCommand(Sql, Strcomm)
        cmd.Parameters.AddWithValue("@PolicyNumber", "%" & polno & "%")
        Strcomm.Open()
        da = New OleDbDataAdapter(cmd)
        dtable = New DataTable
        da.Fill(dtable)
        DataGridView1.DataSource = dtable
        Strcomm.Close()
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.RowHeadersVisible = True
        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(2).HeaderText = "Plan"
        DataGridView1.Columns(3).HeaderText = "Term"
        DataGridView1.Columns(4).HeaderText = "PPT"
        DataGridView1.Columns(5).HeaderText = "Mode"
        DataGridView1.Columns(6).HeaderText = "Premium"
        DataGridView1.Columns(7).HeaderText = "DOC"
        DataGridView1.Columns(8).HeaderText = "FUP"
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Runs a new query on every keystroke, including when the box is emptied, which lists all
        ' named policies again.
        datagridvByName(TextBox4.Text)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        datagridvBypolno(TextBox5.Text)
    End Sub

    ''' <summary>
    ''' Inserts the form as a new row, then moves CCode on to the next code so a second click does
    ''' not reuse the saved one. SavedPolMaster reports failure only by message box, so these steps
    ''' run whether or not the insert worked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SavedPolMaster()
        CCode.Text = CountNextValue("Partpayment")
        datagridv2()
    End Sub

    Private Sub partpayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is loaded before the code is computed; both read the Partpayment table.
        datagridv2()
        CCode.Text = CountNextValue("Partpayment")
    End Sub
    ''' <summary>
    ''' Builds the next customer code as a prefix plus one more than the highest stored number. Only
    ''' "Partpayment" sets the key column Cid and prefix CC. Example: stored codes CC1, CC2 and CC10
    ''' give numbers 1, 2 and 10, so the result is CC11. Comparing numbers rather than text keeps
    ''' CC9 from ranking above CC10.
    ''' </summary>
    Public Function CountNextValue(ByVal tblName As String) As String
        Dim sFirstPartOfKey As String = ""
        Dim sFisrtPartDefault As String = ""
        Dim sReturn As String
        Dim iCount As Integer
        Dim OleDbCmd As OleDbCommand
        Dim adoConn As OleDbConnection
        Dim oDR As OleDbDataReader
        Dim sTemp As Integer
        If tblName = "Partpayment" Then
            sFirstPartOfKey = "Cid"
            sFisrtPartDefault = "CC"
        End If
        iCount = 0
        adoConn = New OleDbConnection(u.strConnAgent)
        If adoConn.State = ConnectionState.Closed Then
            adoConn.Open()
        End If
        ' Mid from the third character skips the two-letter prefix and takes up to eight
        ' characters, which val turns into a number. count(*) and Max come from one aggregate
        ' query, which returns a single row.
        OleDbCmd = New OleDbCommand("select count(*), Max(val(Mid(" & _
        sFirstPartOfKey & ",3,8))) from  " & _
        tblName, adoConn)
        oDR = OleDbCmd.ExecuteReader
        If oDR.Read Then
            If oDR.HasRows Then
                sTemp = CInt("" & oDR.Item(0))
                ' An empty table gives a count of 0 and a null Max, so the code starts at 1
                ' without reading the Max column.
                If sTemp = 0 Then
                    iCount = 1
                Else
                    ' The Max comes back as text, is converted to Double, has 1 added and is
                    ' stored in the Integer count, so a Max of 10 gives 11.
                    iCount = CDbl("" & oDR.Item(1)) + 1
                End If
            End If
        End If
        oDR.Close()
        oDR = Nothing
        OleDbCmd.Dispose()
        OleDbCmd = Nothing
        adoConn.Close()
        adoConn.Dispose()
        adoConn = Nothing
        ' The number is appended with no padding, so codes run CC9, CC10, CC11.
        sReturn = sFisrtPartDefault & iCount
        sReturn = sReturn
        Return sReturn
    End Function
    ''' <summary>
    ''' Lists every stored part payment in DataGridView2 with the same nine headers as the policy
    ''' grid. Cid is selected last and hidden, so DataGridView2_CellClick can still read the code at
    ''' index 9 while the visible columns line up with DataGridView1.
    ''' </summary>
    Private Sub datagridv2()
        Dim Sql As String
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dtable As DataTable
        Dim Strcomm As OleDbConnection
        Sql = "select Ppolicy,PName,Pplan,Pterm,Pppt,PMode,PPremium,PCommDate,PFUP,Cid from Partpayment"
        Strcomm = New OleDbConnection(u.strConnAgent)
        cmd = New OleDbCommand(Sql, Strcomm)
        Strcomm.Open()
        da = New OleDbDataAdapter(cmd)
        dtable = New DataTable
        da.Fill(dtable)
        DataGridView2.DataSource = dtable
        Strcomm.Close()
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.RowHeadersVisible = True
        DataGridView2.Columns(0).HeaderText = "Policy No."
        DataGridView2.Columns(0).Width = 70
        DataGridView2.Columns(1).HeaderText = "Name"
        DataGridView2.Columns(1).Width = 140
        DataGridView2.Columns(2).HeaderText = "Plan"
        DataGridView2.Columns(2).Width = 40
        DataGridView2.Columns(3).HeaderText = "Term"
        DataGridView2.Columns(3).Width = 40
        DataGridView2.Columns(4).HeaderText = "PPT"
        DataGridView2.Columns(4).Width = 40
        DataGridView2.Columns(5).HeaderText = "Mode"
        DataGridView2.Columns(5).Width = 60
        DataGridView2.Columns(6).HeaderText = "Premium"
        DataGridView2.Columns(6).Width = 60
        DataGridView2.Columns(7).HeaderText = "DOC"
        DataGridView2.Columns(7).Width = 70
        DataGridView2.Columns(8).HeaderText = "FUP"
        DataGridView2.Columns(8).Width = 70
        DataGridView2.Columns(9).Visible = False
    End Sub
    '////////////////////Saving////////////////// 
    Private Sub SavedPolMaster()
        Dim strsql As String
        Dim strcomm As OleDbConnection
        Dim odbCmd As OleDbCommand
        strsql = ""
        strsql = "insert into Partpayment (Cid, PName, Ppolicy, PCommDate, PFUP, Pplan, Pterm, Pppt, PMode, PPremium, PPayDate, PBalance, PAmtDeposit, PRebate, PAgentCode, POtherDetails)values("
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?,"
        strsql = strsql & "?)"

        strcomm = New OleDbConnection(u.strConnAgent)
        Try
        If strcomm.State = ConnectionState.Closed Then
            strcomm.Open()
        End If
        odbCmd = New OleDbCommand(strsql, strcomm)
        odbCmd.Parameters.AddWithValue("@Cid", CCode.Text)
        odbCmd.Parameters.AddWithValue("@PName", PName.Text)
        odbCmd.Parameters.AddWithValue("@Ppolicy", Ppolicy.Text)
        odbCmd.Parameters.AddWithValue("@PCommDate", PCommDate.Text)
        odbCmd.Parameters.AddWithValue("@PFUP", PFUP.Text)
        odbCmd.Parameters.AddWithValue("@Pplan", Pplan.Text)
        odbCmd.Parameters.AddWithValue("@Pterm", Pterm.Text)
        odbCmd.Parameters.AddWithValue("@Pppt", Pppt.Text)
        odbCmd.Parameters.AddWithValue("@PMode", PMode.Text)
        odbCmd.Parameters.AddWithValue("@PPremium", PPremium.Text)
        odbCmd.Parameters.AddWithValue("@PPayDate", PPayDate.Text)
        odbCmd.Parameters.AddWithValue("@PBalance", PBalance.Text)
        odbCmd.Parameters.AddWithValue("@PAmtDeposit", PAmtDeposit.Text)
        odbCmd.Parameters.AddWithValue("@PRebate", PRebate.Text)
        odbCmd.Parameters.AddWithValue("@PAgentCode", PAgentCode.Text)
        odbCmd.Parameters.AddWithValue("@POtherDetails", POtherDetails.Text)
        odbCmd.ExecuteNonQuery()
        odbCmd.Dispose()
        odbCmd = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            strcomm.Close()
            strcomm.Dispose()
            strcomm = Nothing
        End Try
        MsgBox("Record Saved Successfully")
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes the search panel without changing the form.
        Panel2.Visible = False
    End Sub
    '/////////////////updating ///////////////////

    Private Sub SaveOrUpdateClient()
        Dim strsql As String
        Dim strcomm As OleDbConnection
        Dim odbCmd As OleDbCommand
        If CCode.Text <> "" Then
            strsql = ""
            strsql = "update Partpayment set Cid=?, PName=?, Ppolicy=?, PCommDate=?, PFUP=?, Pplan=?, Pterm=?, Pppt=?,PMode=?, PPremium=?,PPayDate=?, PBalance=?, PAmtDeposit=?, PRebate=?, PAgentCode=?, POtherDetails=? Where Cid=? "
            strcomm = New OleDbConnection(u.strConnAgent)
            If strcomm.State = ConnectionState.Closed Then
                strcomm.Open()
            End If
            odbCmd = New OleDbCommand(strsql, strcomm)
            odbCmd.Parameters.AddWithValue("@Cid", CCode.Text)
            odbCmd.Parameters.AddWithValue("@PName", PName.Text)
            odbCmd.Parameters.AddWithValue("@Ppolicy", Ppolicy.Text)
            odbCmd.Parameters.AddWithValue("@PCommDate", PCommDate.Text)
            odbCmd.Parameters.AddWithValue("@PFUP", PFUP.Text)
            odbCmd.Parameters.AddWithValue("@Pplan", Pplan.Text)
            odbCmd.Parameters.AddWithValue("@Pterm", Pterm.Text)
            odbCmd.Parameters.AddWithValue("@Pppt", Pppt.Text)
            odbCmd.Parameters.AddWithValue("@PMode", PMode.Text)
            odbCmd.Parameters.AddWithValue("@PPremium", PPremium.Text)
            odbCmd.Parameters.AddWithValue("@PPayDate", PPayDate.Text)
            odbCmd.Parameters.AddWithValue("@PBalance", PBalance.Text)
            odbCmd.Parameters.AddWithValue("@PAmtDeposit", PAmtDeposit.Text)
            odbCmd.Parameters.AddWithValue("@PRebate", PRebate.Text)
            odbCmd.Parameters.AddWithValue("@PAgentCode", PAgentCode.Text)
            odbCmd.Parameters.AddWithValue("@POtherDetails", POtherDetails.Text)
            odbCmd.Parameters.AddWithValue("@WhereCid", CCode.Text)
            Dim iRows As Integer = odbCmd.ExecuteNonQuery()
            strcomm.Close()
            strcomm.Dispose()
            strcomm = Nothing
            ' Zero rows means no stored row has this code, for example after Clear or Button1,
            ' when CCode holds a fresh code that has not been saved yet.
            If iRows > 0 Then
                MsgBox("Record Update Successfully")
            Else
                MsgBox("No record found to update")
            End If
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The grid is reloaded so edited names or amounts show in DataGridView2.
        SaveOrUpdateClient()
        datagridv2()
    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Dim i As Integer
        i = DataGridView2.CurrentCell.RowIndex

        ' Column 9 of this grid holds the hidden Cid, so the form is refilled by customer code,
        ' not by policy number.
        Dim valName As String = CType(DataGridView2.Item(9, i).Value, String)
        Dim ValPolicy As String = valName
        AllDetails2(ValPolicy)

    End Sub
    '\\\\\\\\\\\\\\  Delete record    \\\\\\\\\\\\\\\\\\\\\\\\\\\\
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' With no policy in the form nothing is deleted, but the grid below is still refreshed.
        If Ppolicy.Text = "" Then

        Else
            If MsgBox("Do you want to delete record ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, u.strCompany) = MsgBoxResult.Yes Then
                Dim Strcomm As OleDbConnection
                Strcomm = New OleDbConnection(u.strConnAgent)
                Strcomm.Open()
                ' Removes only the part-payment row last shown, matched by its customer code.
                Dim Cmd As OleDbCommand = New OleDbCommand("delete from Partpayment where Cid=? and Ppolicy=?", Strcomm)
                Cmd.Parameters.AddWithValue("@Cid", CCode.Text)
                Cmd.Parameters.AddWithValue("@Ppolicy", Ppolicy.Text)
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
                Strcomm.Close()
                Strcomm.Dispose()
                Strcomm = Nothing
                ' ExecuteNonQuery's row count is not read, so this message appears whether or not
                ' a row matched.
                MsgBox("Delete Record Successfully.......", MsgBoxStyle.Information, u.strCompany)

            End If
        End If
        ' Runs on every click, including when the delete was declined or nothing was in the form.
        datagridv2()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Clear()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
