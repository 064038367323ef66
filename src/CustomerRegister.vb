Imports System.Data.OleDb

Public Class CustomerRegister
    ''' <summary>
    ''' DR is the D1 row that the customer search writes into next. Each search resets it to 0.
    ''' </summary>
    Dim DR As Integer
    ''' <summary>
    ''' Holds the policy numbers kept when one row is removed from D2. They are then loaded back one
    ''' by one through FillGrid.
    ''' </summary>
    Dim PolArray() As String
    Dim Actr As Integer
    ''' <summary>
    ''' DR2 is the next D2 row that FillGrid or the policy search writes into. Every reload resets
    ''' it to 0 before any rows are written.
    ''' </summary>
    Dim DR2 As Integer

    Private Sub CustomerRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Rows are added only by code. Each search sets RowCount to 2 and adds one per record
        ' read, so n records leave data in rows 0 to n-1 and RowCount at n + 2.
        D1.AllowUserToAddRows = False
        D1.RowHeadersVisible = False

        D2.AllowUserToAddRows = False
        D2.RowHeadersVisible = False

    End Sub

    Private Sub btnDoTransfer_Click(sender As Object, e As EventArgs) Handles btnDoTransfer.Click

        Dim j As Integer = 0

        ' Nothing is transferred until a customer code is chosen, which D1_CellClick fills.
        If txtCusCode.Text = "" Then Exit Sub

        ' RowCount - 3 is the last filled row. For example, 3 loaded policies give RowCount 5, so
        ' j runs from 0 to 2.
        For j = 0 To D2.RowCount - 3

            ' Column 0 acts as a tick box. For each ticked row the database is updated first, and
            ' then the grid's customer code column is changed to match.
            If D2(0, j).Value = True Then
                UpdateCCinPolMaster(D2(1, j).Value())
                D2(2, j).Value = txtCusCode.Text
            End If
        Next

    End Sub


    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click

        ReDim PolArray(501)

        ' The current row of D2 is the one left out of the reload.
        Dim ds As Integer = D2.CurrentRow.Index

        Actr = 0

        ' This uses the same RowCount - 3 bound, so only filled rows are copied. With rows 0 to 3
        ' filled and row 1 current, PolArray gets rows 0, 2 and 3, and Actr ends at 3.
        For i As Integer = 0 To D2.RowCount - 3
            If i <> ds Then
                PolArray(Actr) = D2(1, i).Value
                Actr += 1
            End If
        Next

        Dim k As Integer = 0
        Dim j As Integer = 0


        For k = 1 To 7
            For j = 0 To D2.RowCount - 1
                D2(k, j).Value = ""
            Next
        Next

        ' Resets D2 to its two spare rows and DR2 to 0, so FillGrid writes from the top.
        D2.Rows.Clear()
        D2.RowCount = 2
        DR2 = 0

        j = 0
        ' Each kept policy number is queried again, so the rebuilt rows show the values now stored
        ' in policymaster.
        Do While j < Actr
            Dim str As String = PolArray(j)
            If Not (IsDBNull(str)) Then
                FillGrid(str)
                j += 1
            End If
        Loop

    End Sub

    Private Sub D1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles D1.CellClick

        Dim i As Integer = D1.CurrentRow.Index
        ' Column 1 of D1 holds the customer code, which becomes the target of a transfer.
        txtCusCode.Text = D1(1, i).Value

    End Sub

    ''' <summary>
    ''' Deletes every row of policymasterTEMP, using a connection opened and closed within this
    ''' call.
    ''' </summary>
    Private Sub EMPTYPolicyMasterTEMP()

        Dim AUCmdxx As OleDbCommand
        Dim sqlstr As String
        Dim Conx As OleDbConnection = New OleDbConnection(strConnAgent)

        sqlstr = "delete from policymasterTEMP "

        If Conx.State = ConnectionState.Closed Then
            Conx.Open()
        End If

        AUCmdxx = New OleDbCommand(sqlstr, Conx)
        AUCmdxx.ExecuteNonQuery()
        AUCmdxx.Dispose()
        AUCmdxx = Nothing
        Conx.Close()
        Conx.Dispose()
        Conx = Nothing

    End Sub
    ''' <summary>
    ''' Appends the policymaster records matching xpolno to D2, starting at row DR2. It advances DR2
    ''' and adds one grid row per record, so repeated calls stack rows below each other.
    ''' </summary>
    Private Sub FillGrid(xpolno As Object)

        Dim sqlstr As String
        Dim Cmd2 As OleDbCommand
        Dim Con2 As OleDbConnection
        Dim drxx As OleDbDataReader
        sqlstr = ""

        sqlstr = "select * from policymaster where PMpolicynumber=?"

        Con2 = New OleDbConnection(strConnAgent)
        Try

        If Con2.State = ConnectionState.Closed Then
            Con2.Open()
        End If

        Cmd2 = New OleDbCommand(sqlstr, Con2)
        ' Joining with "" turns the argument into a string before it is passed as the parameter.
        Cmd2.Parameters.AddWithValue("?", "" & xpolno)
        drxx = Cmd2.ExecuteReader
        Do While drxx.Read
            D2(1, DR2).Value = drxx.Item("PMPolicynumber")
            D2(2, DR2).Value = drxx.Item("PMCustomerCode")
            D2(3, DR2).Value = drxx.Item("PMcustomername")

            ' Plan code, policy term and premium term share one column. For example, 5, 20 and 15
            ' show as "5/20/15".
            D2(4, DR2).Value = drxx.Item("PMPlancode") & "/" & drxx.Item("PMpolicyterm") & "/" & drxx.Item("PMpremiumterm")
            ' The birth date is stored as separate day, month and year fields and is shown as
            ' dd/mm/yyyy.
            D2(5, DR2).Value = drxx.Item("PMdobdd") & "/" & drxx.Item("PMdobmm") & "/" & drxx.Item("PMdobyyyy")
            D2(6, DR2).Value = drxx.Item("PMsumassured")
            ' Only the first character of the mode is shown.
            D2(7, DR2).Value = Mid(drxx.Item("PMmode"), 1, 1)
            D2(8, DR2).Value = drxx.Item("PMtotalmodalpremium")

            DR2 = DR2 + 1
            D2.RowCount = D2.RowCount + 1

        Loop
        Finally
            ' The Finally block releases the reader, command and connection even when the query
            ' throws.
            If drxx IsNot Nothing Then drxx.Close()
            drxx = Nothing
            If Cmd2 IsNot Nothing Then Cmd2.Dispose()
            Cmd2 = Nothing
            Con2.Close()
            Con2.Dispose()
            Con2 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the customer search on every key release and replaces D1's contents. The chosen code
    ''' is cleared, so a transfer does nothing until a customer is picked again.
    ''' </summary>
    Private Sub txtCusName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCusName.KeyUp

        txtCusCode.Text = ""

        DR = 0
        D1.Rows.Clear()
        D1.RowCount = 2
        Dim x As Integer = 0
        x = txtCusName.Text.Length


        Dim sqlstr As String
        ' This is a prefix match. The typed length goes into the SQL as a number and the text is a
        ' parameter, so typing "SMI" compares the first 3 characters of customername with "SMI".
        sqlstr = "select * from customermaster where mid(customername,1," & x & ")=?"

        Dim cmd1 As OleDbCommand
        Dim con1 As OleDbConnection
        Dim rdr As OleDbDataReader

        con1 = New OleDbConnection(strConnAgent)

        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If

        cmd1 = New OleDbCommand(sqlstr, con1)
        cmd1.Parameters.AddWithValue("?", txtCusName.Text)
        rdr = cmd1.ExecuteReader

        Do While rdr.Read()

            D1(0, DR).Value = rdr.Item("Customername")
            D1(1, DR).Value = rdr.Item("Customercode")
            D1(2, DR).Value = rdr.Item("CustomerDOB")
            ' Address line, street and city are joined with commas into one column.
            D1(3, DR).Value = rdr.Item("Customeradd01") & "," & rdr.Item("customerstreetcol") & "," & rdr.Item("customercity")
            DR = DR + 1
            D1.RowCount = D1.RowCount + 1

        Loop

        rdr.Close()
        rdr = Nothing
        cmd1.Dispose()
        cmd1 = Nothing
        con1.Close()
        con1.Dispose()
        con1 = Nothing

    End Sub

    ''' <summary>
    ''' Searches policymaster as the user types. Numeric text is taken as a policy number prefix,
    ''' and anything else as a customer name prefix.
    ''' </summary>
    Private Sub txtPolName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPolName.KeyUp

        D2.Rows.Clear()
        D2.RowCount = 2
        DR2 = 0
        Dim j As Integer = 0
        Dim x As Integer = 0

        x = 0
        ' Blanks columns 1 to 7 of the two reset rows before they are refilled.
        For j = 1 To 7
            For x = 0 To D2.RowCount - 1
                D2(j, x).Value = ""
            Next
        Next

        x = txtPolName.Text.Length

        Dim sqlstr As String = ""
        Dim sqlval As String = ""

        If Not IsNumeric(txtPolName.Text) Then

            ' Both sides are upper-cased so case is ignored. For example, "smi" becomes "SMI" and
            ' is compared with the first 3 characters of the upper-cased name.
            sqlstr = "select * from policymaster where ucase(mid(PMcustomername,1," & x & "))=?"
            sqlval = UCase(txtPolName.Text)

        Else

            ' Numeric input such as "1234" matches policy numbers whose first 4 characters are
            ' "1234".
            sqlstr = "select * from policymaster where mid(PMPolicyNumber,1," & x & ")=?"
            sqlval = txtPolName.Text
        End If

        Dim Cmd2 As OleDbCommand
        Dim Con2 As OleDbConnection
        Dim drxx As OleDbDataReader

        Con2 = New OleDbConnection(strConnAgent)
        Try

        If Con2.State = ConnectionState.Closed Then
            Con2.Open()
        End If

        Cmd2 = New OleDbCommand(sqlstr, Con2)
        Cmd2.Parameters.AddWithValue("?", sqlval)
        drxx = Cmd2.ExecuteReader
        Do While drxx.Read

            D2(1, DR2).Value = drxx.Item("PMPolicynumber")
            D2(2, DR2).Value = drxx.Item("PMCustomerCode")
            D2(3, DR2).Value = drxx.Item("PMcustomername")

            D2(4, DR2).Value = drxx.Item("PMPlancode") & "/" & drxx.Item("PMpolicyterm") & "/" & drxx.Item("PMpremiumterm")
            D2(5, DR2).Value = drxx.Item("PMdobdd") & "/" & drxx.Item("PMdobmm") & "/" & drxx.Item("PMdobyyyy")
            D2(6, DR2).Value = drxx.Item("PMsumassured")
            D2(7, DR2).Value = Mid(drxx.Item("PMmode"), 1, 1)
            D2(8, DR2).Value = drxx.Item("PMtotalmodalpremium")

            DR2 = DR2 + 1
            D2.RowCount = D2.RowCount + 1

        Loop
        Finally
            If drxx IsNot Nothing Then drxx.Close()
            drxx = Nothing
            If Cmd2 IsNot Nothing Then Cmd2.Dispose()
            Cmd2 = Nothing
            Con2.Close()
            Con2.Dispose()
            Con2 = Nothing
        End Try


    End Sub

    Private Sub UpdateCCinPolMaster(PolNo As Object)

        Dim sqlplm As String
        Dim con1 As OleDbConnection = New OleDbConnection(strConnAgent)

        ' The customer code is embedded through Val, so it is written as a number, and text with
        ' no leading digits gives 0. The policy number is passed as a parameter.
        sqlplm = "update policymaster set PMcustomercode=" & Val(txtCusCode.Text) & " where PMpolicynumber=?"

        Dim Cmd1z As OleDbCommand

        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        Cmd1z = New OleDbCommand(sqlplm, con1)
        Cmd1z.Parameters.AddWithValue("?", "" & PolNo)
        Cmd1z.ExecuteNonQuery()
        Cmd1z.Dispose()
        Cmd1z = Nothing
        con1.Close()
        con1.Dispose()
        con1 = Nothing

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
