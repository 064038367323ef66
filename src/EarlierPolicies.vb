Imports System.Data.OleDb

Public Class EarlierPolicies
    ''' <summary>
    ''' Row cursor shared by the methods that fill D1: each fill resets it to 0 and advances it once
    ''' per record read, so after a fill it equals the number of records written. D1_Click reuses it
    ''' to hold the index of the row that was clicked.
    ''' </summary>
    Dim DR As Integer

    Private Sub EarlierPolicies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The customer identity fields are locked; they are filled from m further down and are
        ' only copied from the grid in D1_Click.
        ComboNameTitle.Enabled = False
        txtName.Enabled = False
        txtCSRNo.Enabled = False
        txtDOB.Enabled = False

        ComboNameTitle.Items.Clear()
        ComboNameTitle.Items.Add("Mr.")
        ComboNameTitle.Items.Add("Mrs.")
        ComboNameTitle.Items.Add("Miss.")
        ComboNameTitle.Items.Add("Master ")
        ' The four totals start at "0" because each record read below adds to Val of the current
        ' text.
        txtTotalAccSA.Text = "0"
        txttotalBaseSA.Text = "0"
        txttotalTRSA.Text = "0"
        txtTotalCIRSA.Text = "0"
        DR = 0
        ' D1 starts with two rows and gains one per record, so there is always a row ready at
        ' index DR. After n records, RowCount is n + 2.
        D1.RowCount = 2

        ' Loads only the earlier policies of the customer in m.CSRNO. The same fill is repeated in
        ' ShowInGrid, so any change to the column mapping must be made in both places.
        Dim s1 = "select * from EarlierPolicies where xcsrno=" & m.CSRNO
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cm1 As OleDbCommand = New OleDbCommand(s1, cn)
        Dim dr1 As OleDbDataReader
        dr1 = cm1.ExecuteReader

        Do While dr1.Read
            D1.Item(0, DR).Value = dr1("xnametitle")
            D1.Item(1, DR).Value = dr1("xname")
            D1.Item(2, DR).Value = dr1("xDOB")
            D1.Item(3, DR).Value = dr1("xPlanCode")
            D1.Item(4, DR).Value = dr1("xPolterm")
            D1.Item(5, DR).Value = dr1("xPPT")
            D1.Item(6, DR).Value = dr1("xBaseSA")
            D1.Item(7, DR).Value = dr1("xAccSA")
            D1.Item(8, DR).Value = dr1("xTRSA")
            D1.Item(9, DR).Value = dr1("xCIRSA")
            ' Columns 10 and 11 carry the customer number and the record number. D1_Click reads
            ' them back, and txtxNumber then becomes the key for Delete and Update.
            D1.Item(10, DR).Value = dr1("xcsrno")
            D1.Item(11, DR).Value = dr1("xnumber")

            ' Running total. For example, with base sums of 100000 and 50000, the text goes "0",
            ' then "100000", then "150000".
            txttotalBaseSA.Text = Val(txttotalBaseSA.Text) + dr1("xbasesa")
            txtTotalAccSA.Text = Val(txtTotalAccSA.Text) + dr1("xaccsa")
            txttotalTRSA.Text = Val(txttotalTRSA.Text) + dr1("xtrsa")
            txtTotalCIRSA.Text = Val(txtTotalCIRSA.Text) + dr1("xcirsa")
            DR = DR + 1
            D1.RowCount = D1.RowCount + 1
        Loop

        cn.Close()

        ' The grid has already been filled by this point. A zero or non-numeric m.CSRNO shows the
        ' message and closes the form instead of filling the header fields.
        If Val(m.CSRNO) <> 0 Then
            ComboNameTitle.Text = m.NameTitle
            txtName.Text = m.Name
            txtCSRNo.Text = m.CSRNO
            txtDOB.Text = m.DOB
        Else
            MsgBox("CSR No if Blank. Please select the Name First.")
            Me.Close()
        End If


    End Sub

    ''' <summary>
    ''' Reloads the grid and totals for m.CSRNO after every insert, update or delete. It resets DR,
    ''' the row count and the totals first, so the rows are rebuilt rather than appended.
    ''' </summary>
    Private Sub ShowInGrid()
        txtTotalAccSA.Text = "0"
        txttotalBaseSA.Text = "0"
        txttotalTRSA.Text = "0"
        txtTotalCIRSA.Text = "0"
        DR = 0
        D1.RowCount = 2

        Dim s1 = "select * from EarlierPolicies  where xcsrno=" & m.CSRNO

        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cm1 As OleDbCommand = New OleDbCommand(s1, cn)
        Dim dr1 As OleDbDataReader
        dr1 = cm1.ExecuteReader

        Do While dr1.Read
            D1.Item(0, DR).Value = dr1("xnametitle")
            D1.Item(1, DR).Value = dr1("xname")
            D1.Item(2, DR).Value = dr1("xDOB")
            D1.Item(3, DR).Value = dr1("xPlanCode")
            D1.Item(4, DR).Value = dr1("xPolterm")
            D1.Item(5, DR).Value = dr1("xPPT")
            D1.Item(6, DR).Value = dr1("xBaseSA")
            D1.Item(7, DR).Value = dr1("xAccSA")
            D1.Item(8, DR).Value = dr1("xTRSA")
            D1.Item(9, DR).Value = dr1("xCIRSA")
            D1.Item(10, DR).Value = dr1("xcsrno")
            D1.Item(11, DR).Value = dr1("xnumber")

            txttotalBaseSA.Text = Val(txttotalBaseSA.Text) + dr1("xbasesa")
            txtTotalAccSA.Text = Val(txtTotalAccSA.Text) + dr1("xaccsa")
            txttotalTRSA.Text = Val(txttotalTRSA.Text) + dr1("xtrsa")
            txtTotalCIRSA.Text = Val(txtTotalCIRSA.Text) + dr1("xcirsa")
            DR = DR + 1
            D1.RowCount = D1.RowCount + 1
        Loop

        cn.Close()

    End Sub


    Private Sub btnAddNew_Click(sender As Object, e As EventArgs) Handles btnAddNew.Click
        ' Blanks the selected record number before inserting. The insert leaves xnumber out of its
        ' column list, so that number plays no part in the new row.
        txtxNumber.Text = ""
        DoInsertion()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The record number comes from the last grid click. A blank number gives Val("") = 0, so
        ' only a row whose xnumber is 0 would be deleted.
        Dim s1 = "delete from earlierpolicies where xnumber=" & Val(txtxNumber.Text)
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cm1 As OleDbCommand = New OleDbCommand(s1, cn)
        cm1.ExecuteNonQuery()
        cn.Close()
        ShowInGrid()
    End Sub

    Private Sub btnUpDate_Click(sender As Object, e As EventArgs) Handles btnUpDate.Click
        D1.RowCount = 2
        Dim s1, s2 As String
        Dim rs As OleDbDataReader
        Dim cm As OleDbCommand
        ' Decides between update and insert. A row must match both the record number and a
        ' case-insensitive prefix of the name as typed. For example, "Ram" compares
        ' UCASE(MID(xname,1,3)) with "RAM". A blank record number becomes xnumber=0, which
        ' normally finds nothing and so leads to an insert.
        s2 = "select * from EarlierPolicies where ucase(mid(xname,1," & txtName.Text.Length & "))=?" & _
         " and xnumber=" & Val(txtxNumber.Text)

        Dim cn As New OleDbConnection(m.strConnAgent)

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        cm = New OleDbCommand(s2, cn)
        cm.Parameters.AddWithValue("?", UCase(txtName.Text))
        rs = cm.ExecuteReader
        rs.Read()
        ' HasRows reports whether the query matched anything, whatever Read returned. DoInsertion
        ' and Doupdation open their own connections, and each already calls ShowInGrid, so the
        ' grid is reloaded twice on this path.
        If Not rs.HasRows Then
            DoInsertion()
            cn.Close()
            ShowInGrid()
            Exit Sub
        Else
            Doupdation()
            cn.Close()
            ShowInGrid()
            Exit Sub
        End If

    End Sub


    Private Sub D1_Click(sender As Object, e As EventArgs) Handles D1.Click
        ' Copies every cell of the clicked row into the edit fields, column 0 to 11 in the order
        ' used when the grid is filled. It also sets the record number that Delete and Update act
        ' on.
        DR = D1.CurrentRow.Index
        txtCSRNo.Text = D1(10, DR).Value
        txtxNumber.Text = D1(11, DR).Value
        txtCIRSA.Text = D1(9, DR).Value
        txtTRSA.Text = D1(8, DR).Value
        txtAccSA.Text = D1(7, DR).Value
        txtBaseSA.Text = D1(6, DR).Value
        txtPPT.Text = D1(5, DR).Value
        txtPolTerm.Text = D1(4, DR).Value
        txtPlanCode.Text = D1(3, DR).Value
        txtDOB.Text = D1(2, DR).Value
        txtName.Text = D1(1, DR).Value
        ComboNameTitle.Text = D1(0, DR).Value
    End Sub


    ''' <summary>
    ''' Validates the edit fields in a fixed order and stops at the first failure, showing a message
    ''' and moving focus to the field where it can. It then inserts one row tied to txtCSRNo and
    ''' reloads the grid.
    ''' </summary>
    Private Sub DoInsertion()
        Dim s1 As String
        If ComboNameTitle.Text = "" Then
            MsgBox("Name Title Blank")
            ComboNameTitle.Focus()
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Name Blank")
            txtName.Focus()
            Exit Sub
        End If
        ' Text equal to the first ten characters of today's date text is treated the same as a
        ' blank DOB.
        If txtDOB.Text = "" Or txtDOB.Text = Mid(Today, 1, 10) Then
            MsgBox("DOB blank")
            txtDOB.Focus()
            Exit Sub
        End If
        If txtPlanCode.Text = "" Then
            MsgBox("Plan Code Blank")
            txtPlanCode.Focus()
            Exit Sub
        End If
        ' Policy term and PPT must be numeric because they are placed unquoted in the insert
        ' statement.
        If txtPolTerm.Text = "" Or Not IsNumeric(txtPolTerm.Text) Then
            MsgBox("Policy Term Blank")
            txtPolTerm.Focus()
            Exit Sub
        End If
        If txtPPT.Text = "" Or Not IsNumeric(txtPPT.Text) Then
            MsgBox("PPT blank")
            txtPPT.Focus()
            Exit Sub
        End If
        ' No focus call here, since txtCSRNo was disabled when the form loaded.
        If txtCSRNo.Text = "" Then
            MsgBox("CSR No is Blank. Please select the customer first.")
            Exit Sub
        End If

        ' Blank or non-numeric sum-assured text is replaced with "0" and shown back to the user.
        ' For example, "abc" becomes "0" and is stored as 0.
        If txtBaseSA.Text = "" Or Not IsNumeric(txtBaseSA.Text) Then txtBaseSA.Text = "0"
        If txtAccSA.Text = "" Or Not IsNumeric(txtAccSA.Text) Then txtAccSA.Text = "0"
        If txtTRSA.Text = "" Or Not IsNumeric(txtTRSA.Text) Then txtTRSA.Text = "0"
        If txtCIRSA.Text = "" Or Not IsNumeric(txtCIRSA.Text) Then txtCIRSA.Text = "0"

        ' Text columns are wrapped in single quotes and numeric columns are not. xnumber is
        ' omitted, and xcsrno comes from the header field rather than from the grid.
        s1 = "insert into earlierpolicies(xnametitle, xname, xDOB, xplancode, xpolterm, xppt, xbasesa, xaccsa, xtrsa, xcirsa, xcsrno) " & _
            "values('" & ComboNameTitle.Text & "','" & txtName.Text & "','" & _
            txtDOB.Text & "','" & txtPlanCode.Text & "'," & txtPolTerm.Text & "," & _
            txtPPT.Text & "," & txtBaseSA.Text & "," & txtAccSA.Text & "," & _
            txtTRSA.Text & "," & txtCIRSA.Text & "," & txtCSRNo.Text & ")"
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cm1 As OleDbCommand = New OleDbCommand(s1, cn)
        cm1.ExecuteNonQuery()
        cn.Close()
        ShowInGrid()
    End Sub

    ''' <summary>
    ''' Runs the same checks as DoInsertion except the CSR check. It rewrites every editable column
    ''' of the row whose xnumber is in txtxNumber and leaves xcsrno unchanged.
    ''' </summary>
    Private Sub Doupdation()
        Dim s1 As String

        If ComboNameTitle.Text = "" Then
            MsgBox("Name Title Blank")
            ComboNameTitle.Focus()
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Name Blank")
            txtName.Focus()
            Exit Sub
        End If
        If txtDOB.Text = "" Or txtDOB.Text = Mid(Today, 1, 10) Then
            MsgBox("DOB blank")
            txtDOB.Focus()
            Exit Sub
        End If
        If txtPlanCode.Text = "" Then
            MsgBox("Plan Code Blank")
            txtPlanCode.Focus()
            Exit Sub
        End If
        If txtPolTerm.Text = "" Or Not IsNumeric(txtPolTerm.Text) Then
            MsgBox("Policy Term Blank")
            txtPolTerm.Focus()
            Exit Sub
        End If
        If txtPPT.Text = "" Or Not IsNumeric(txtPPT.Text) Then
            MsgBox("PPT blank")
            txtPPT.Focus()
            Exit Sub
        End If


        If txtBaseSA.Text = "" Or Not IsNumeric(txtBaseSA.Text) Then txtBaseSA.Text = "0"
        If txtAccSA.Text = "" Or Not IsNumeric(txtAccSA.Text) Then txtAccSA.Text = "0"
        If txtTRSA.Text = "" Or Not IsNumeric(txtTRSA.Text) Then txtTRSA.Text = "0"
        If txtCIRSA.Text = "" Or Not IsNumeric(txtCIRSA.Text) Then txtCIRSA.Text = "0"


        ' OleDb binds "?" placeholders by position, so the AddWithValue calls below must stay in
        ' the same order as this SET list. The parameter names play no part.
        s1 = "update earlierpolicies set xnametitle=?, xname=?, xdob=?," & _
                    " xPlancode=?, xpolterm=?, xppt=?, xbasesa=?, xaccsa=?" & _
                    ", xtrsa=?, xcirsa=?" & _
                    " where xnumber=" & Val(txtxNumber.Text)
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cm1 As OleDbCommand = New OleDbCommand(s1, cn)
        cm1.Parameters.AddWithValue("?", ComboNameTitle.Text)
        cm1.Parameters.AddWithValue("?", txtName.Text)
        cm1.Parameters.AddWithValue("?", txtDOB.Text)
        cm1.Parameters.AddWithValue("?", txtPlanCode.Text)
        ' The checks above have already rejected non-numeric policy term and PPT text and turned
        ' bad sum-assured text into "0" before these CDbl calls.
        cm1.Parameters.AddWithValue("?", CDbl(txtPolTerm.Text))
        cm1.Parameters.AddWithValue("?", CDbl(txtPPT.Text))
        cm1.Parameters.AddWithValue("?", CDbl(txtBaseSA.Text))
        cm1.Parameters.AddWithValue("?", CDbl(txtAccSA.Text))
        cm1.Parameters.AddWithValue("?", CDbl(txtTRSA.Text))
        cm1.Parameters.AddWithValue("?", CDbl(txtCIRSA.Text))
        'MsgBox(s1)
        cm1.ExecuteNonQuery()
        cn.Close()
        ShowInGrid()

    End Sub

    ''' <summary>
    ''' Live search on every key release. The grid and totals are rebuilt from all customers'
    ''' records whose name starts with the typed text, ignoring case. For example, "s" lists every
    ''' name beginning with s or S, and m.CSRNO plays no part.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        txtTotalAccSA.Text = "0"
        txttotalBaseSA.Text = "0"
        txttotalTRSA.Text = "0"
        txtTotalCIRSA.Text = "0"
        DR = 0
        D1.RowCount = 2

        ' The prefix length is built into the SQL text from the typed name, and the uppercased
        ' name is passed as the only parameter.
        Dim s1 = "select * from EarlierPolicies where ucase(mid(xname,1," & txtName.Text.Length & "))=?"
        Dim cn As New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cm1 As OleDbCommand = New OleDbCommand(s1, cn)
        cm1.Parameters.AddWithValue("?", UCase(txtName.Text))
        Dim dr1 As OleDbDataReader
        dr1 = cm1.ExecuteReader

        Do While dr1.Read
            D1.Item(0, DR).Value = dr1("xnametitle")
            D1.Item(1, DR).Value = dr1("xname")
            D1.Item(2, DR).Value = dr1("xDOB")
            D1.Item(3, DR).Value = dr1("xPlanCode")
            D1.Item(4, DR).Value = dr1("xPolterm")
            D1.Item(5, DR).Value = dr1("xPPT")
            D1.Item(6, DR).Value = dr1("xBaseSA")
            D1.Item(7, DR).Value = dr1("xAccSA")
            D1.Item(8, DR).Value = dr1("xTRSA")
            D1.Item(9, DR).Value = dr1("xCIRSA")
            D1.Item(10, DR).Value = dr1("xcsrno")
            D1.Item(11, DR).Value = dr1("xnumber")

            ' These totals cover only the matching rows, so they differ from the per-customer
            ' totals shown by ShowInGrid.
            txttotalBaseSA.Text = Val(txttotalBaseSA.Text) + dr1("xbasesa")
            txtTotalAccSA.Text = Val(txtTotalAccSA.Text) + dr1("xaccsa")
            txttotalTRSA.Text = Val(txttotalTRSA.Text) + dr1("xtrsa")
            txtTotalCIRSA.Text = Val(txtTotalCIRSA.Text) + dr1("xcirsa")
            DR = DR + 1
            D1.RowCount = D1.RowCount + 1
        Loop

        cn.Close()
    End Sub

  
End Class
