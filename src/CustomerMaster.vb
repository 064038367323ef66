' Shows customer records from an OLE DB database in a grid, lets the user narrow the grid by
' typing the start of a name, and loads a clicked customer's title and name into the form before
' closing. Load fills the title combo and writes grid columns 1 to 7 one row at a time from a data
' reader. KeyUp then replaces that content by binding the grid to a query result. CellClick reads
' the customer code from column 1 of the current row, which holds the code in both layouts. Each
' query opens its own connection and closes it before the handler returns.
Imports System.Data
Imports System.Data.OleDb
Public Class CustomerMaster
    Private Sub CustomerMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 170

        ' The adapter opens and closes this connection itself during Fill because it is passed in
        ' closed.
        Dim da As New OleDbDataAdapter("SELECT * FROM titlenames", New OleDbConnection(m.strConnAgent))
        Dim ds As New DataSet
        da.Fill(ds, "Titles")

        Dim dv1 As DataView = ds.Tables("Titles").DefaultView
        Me.ComboNameTitle.DataSource = dv1
        Me.ComboNameTitle.DisplayMember = "TitleName"

        ' Column 0 gets no header or value, so the customer data starts at column 1.
        Me.DataGridView1.ColumnCount = 8
        Me.DataGridView1.Columns(1).HeaderText = "Customer Code"
        Me.DataGridView1.Columns(2).HeaderText = "Title "
        Me.DataGridView1.Columns(3).HeaderText = "Name"
        Me.DataGridView1.Columns(4).HeaderText = "DOB"
        Me.DataGridView1.Columns(5).HeaderText = "Address"
        Me.DataGridView1.Columns(6).HeaderText = "Street Name"
        Me.DataGridView1.Columns(7).HeaderText = "City"
        Me.DataGridView1.Columns(1).Width = 50
        Me.DataGridView1.Columns(2).Width = 60
        Me.DataGridView1.Columns(3).Width = 100
        Me.DataGridView1.Columns(4).Width = 100
        Me.DataGridView1.Columns(5).Width = 100
        Me.DataGridView1.Columns(6).Width = 100
        Me.DataGridView1.Columns(7).Width = 60


        Dim l As Integer = 0
        ' Writing row l needs RowCount above l. Starting at 2 and adding one row per record keeps
        ' that true: for 3 records, rows 0 to 2 are filled and RowCount ends at 5.
        Me.DataGridView1.RowCount = 2

        Dim cnLoad As New OleDbConnection(m.strConnAgent)

        Dim sql As String

        Dim cmdLoad As OleDbCommand
        Dim rsLoad As OleDbDataReader
        cnLoad.Open()

        ' The loop below reads fields by these aliases, not by the table's column names.
        sql = "SELECT CustomerFamilyCode as FamCode,CustomerCode as CusCode,CustomerNameTitle as Titlename, CustomerName as CusName,CustomerAdd01 as Add01,CustomerStreetCol as Add02,"
        sql &= "CustomerCity as City,CustomerPinCode as Pincode, customerdob as DOB, customermobilenumber as MobileNumber, customeremailid as Emailid "
        cmdLoad = New OleDbCommand(sql & "FROM CustomerMaster order by customername", cnLoad)
        If cnLoad.State = ConnectionState.Closed Then cnLoad.Open()
        rsLoad = cmdLoad.ExecuteReader()

        Do While rsLoad.Read()
            Me.DataGridView1(1, l).Value = rsLoad("cuscode")
            Me.DataGridView1(2, l).Value = rsLoad("TitleName")
            Me.DataGridView1(3, l).Value = rsLoad("cusname")
            Me.DataGridView1(4, l).Value = rsLoad("DOB")
            Me.DataGridView1(5, l).Value = rsLoad("Add01")
            Me.DataGridView1(6, l).Value = rsLoad("Add02")
            l = l + 1
            Me.DataGridView1.RowCount = Me.DataGridView1.RowCount + 1

        Loop
        rsLoad.Close()
        rsLoad = Nothing
        cmdLoad.Dispose()
        cmdLoad = Nothing
        cnLoad.Close()
        cnLoad.Dispose()
        cnLoad = Nothing

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        cleardv1()
        fillcombos()
        Dim row As Integer = DataGridView1.CurrentRow.Index

        Me.txtCustomerCode.Text = Me.DataGridView1(1, row).Value

        ' Val turns the code text into a number, and text that is not a number gives 0. The number
        ' is put straight into the SQL.
        Dim sql As String = "select * from customermaster where customercode=" & Val(Me.txtCustomerCode.Text)

        Dim cn As OleDbConnection
        Dim rs As OleDbDataReader
        Dim cmd As OleDbCommand

        cn = New OleDbConnection(m.strConnAgent)

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If

        cmd = New OleDbCommand(sql, cn)
        rs = cmd.ExecuteReader

        rs.Read()

        ' HasRows tells whether the query returned any row, whatever the earlier Read returned.
        If Not rs.HasRows Then
            MsgBox("Customer Master does not exist for code=" & Me.txtCustomerCode.Text, MsgBoxStyle.Information, m.strCompany)
        Else
            ' Joining with "" turns a DBNull title into an empty string instead of failing.
            Me.ComboNameTitle.Text = "" & rs("CustomerNameTitle")
            If Not IsDBNull(rs("customername")) Then Me.txtName.Text = rs("customername")

        End If
        rs.Close()
        rs = Nothing


        cmd.Dispose()
        cmd = Nothing

        cn.Close()
        cn.Dispose()
        cn = Nothing
        m.TransferNameAndAddresstoForm1()


        ' The form closes after this prompt, so each grid click ends the dialog.
        MsgBox("Please click 'Save As Prospect'")
        Me.Close()

    End Sub

    Private Sub fillcombos()

    End Sub

    Private Sub FillOptional()

    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        m.TransferNameAndAddresstoForm1()

        Me.txtCustomerCode.Text = ""

        Me.txtName.Text = ""


    End Sub


    Private Sub btnShowExtendedCustMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowExtendedCustMaster.Click
        If Me.txtCustomerCode.Text = "" Then
            Exit Sub
        End If

    End Sub

    Private Sub btnSrchOnName_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub clear()

        Me.txtCustomerCode.Text = ""


    End Sub



    ''' <summary>
    ''' Only the two text boxes are cleared here. The grid rows stay as they are.
    ''' </summary>
    Private Sub cleardv1()
        'clear datagrid 1
        Me.txtCustomerCode.Text = ""

        Me.txtName.Text = ""

    End Sub



    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp

        Dim length As Integer = Me.txtName.Text.Length
        Dim ds As DataSet
        Dim strConString As String
        Dim strSql As String = ""
        Dim dataadapter As OleDbDataAdapter
        strSql = "SELECT CustomerFamilyCode as FamCode,CustomerCode as CusCode,CustomerNameTitle as Titlename, CustomerName as CusName,CustomerAdd01 as Add01,CustomerStreetCol as Add02,"

        strSql = strSql & " CustomerCity as City,CustomerPinCode as Pincode "
        ' The query compares the first length characters of the name, in upper case, with the
        ' upper-cased typed text. Typing "sm" gives length 2 and matches "Smith" because
        ' UCASE(MID("Smith",1,2)) is "SM". An empty box gives length 0, so every customer matches.
        strSql = strSql & "FROM CustomerMaster  " & " where ucase(mid(customername,1," & length & "))=?  order by customername"
        strConString = m.strConnAgent
        Dim cn As OleDbConnection = New OleDbConnection(strConString)

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        dataadapter = New OleDbDataAdapter(strSql, cn)
        ' OLE DB fills ? placeholders by position, so this one value fills the single placeholder.
        dataadapter.SelectCommand.Parameters.AddWithValue("?", UCase(Me.txtName.Text))
        ds = New DataSet()
        dataadapter.Fill(ds, "customers")
        ' Binding to the table puts FamCode in column 0 and CusCode in column 1, which is where
        ' CellClick reads the code.
        Me.DataGridView1.DataSource = ds.Tables(0)
        Me.DataGridView1.Columns(1).Width = 60
        dataadapter.Dispose()
        ds.Dispose()
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
