' Maintains customer records in the CustomerMaster table through one form: a customer grid, a set
' of edit fields and a pop-up panel that lists NewFamilyMaster rows. Clicking a grid row reads
' that customer from the database into the fields and fills txtCustomerCode. That text box is the
' switch Save relies on: when it is filled, Save updates one customer or every ticked customer,
' and when it is blank, Save validates the fields and inserts a new customer. The load, the
' name-box search, Save, Delete and the grid click all read grid cells by position, so the order
' of the seventeen selected columns is shared state between them. Each query builds its own OleDb
' connection from strConnAgent and closes it when done, and fillcombos runs before the combo texts
' are read so that the lists and the chosen values stay consistent.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Linq
Imports Perfect_Agent_Plus.Module8

''' <summary>
''' The handlers pass state to one another through the controls: txtCustomerCode decides whether
''' Save inserts or updates, and the tick column Column1 of DataGridView1 picks the rows for a bulk
''' update.
''' </summary>
Public Class CustomerMaster2
    ''' <summary>
    ''' Fills the fixed lists, binds the titles and loads the customer grid in its seventeen-column
    ''' layout.
    ''' </summary>
    Private Sub CustomerMaster2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Fill combos
        Me.ComboMF.Items.Add("Male")
        Me.ComboMF.Items.Add("Female")
        Me.ComboReligion.Items.Add("Hindu")
        Me.ComboReligion.Items.Add("Sikh")
        Me.ComboReligion.Items.Add("Jain")
        Me.ComboReligion.Items.Add("Budhist")
        Me.ComboReligion.Items.Add("Christian")
        Me.ComboReligion.Items.Add("Muslim")
        Me.ComboReligion.Items.Add("Parsi")

        ' Save looks only at the first letter of the marital status. Text that starts with M
        ' counts as married, so Married and Unmarried fall on different sides, and a blank status
        ' counts as not married.
        Me.ComboMUM.Items.Add("Married")
        Me.ComboMUM.Items.Add("Unmarried")
        ' The family panel stays hidden until the family button shows it. Picking a family row or
        ' pressing the panel's exit button hides it again.
        panelFM.Visible = False

        'Pick customer name title

        Dim CnAgentT2 As OleDbConnection

        Dim TitleadapT2 As OleDbDataAdapter

        Dim TitledsT2 As DataSet
        Dim TitlesviewT2 As DataView
        Dim sqlT2 As String

        ' One connection serves both the title query and the customer query. Each Fill opens a
        ' closed connection and closes it again afterwards, so no explicit Open is needed here.
        CnAgentT2 = New System.Data.OleDb.OleDbConnection(strConnAgent)

        sqlT2 = "SELECT * FROM titlenames"

        TitleadapT2 = New System.Data.OleDb.OleDbDataAdapter(sqlT2, CnAgentT2)
        TitledsT2 = New DataSet
        TitleadapT2.Fill(TitledsT2, "Titles")

        TitlesviewT2 = TitledsT2.Tables("Titles").DefaultView
        ' All title rows are bound, and the combo shows the TitleName column. Save stores whatever
        ' text the combo shows, not a key.
        Me.ComboNameTitle.DataSource = TitlesviewT2
        Me.ComboNameTitle.DisplayMember = "TitleName"

        'Fill the customer names
        Dim strCnCustomer As String = "SELECT CustomerFamilyCode as FamCode,CustomerCode as CusCode,CustomerNameTitle as Titlename, CustomerName as CusName,CustomerAdd01 as Add01,CustomerStreetCol as Add02,"
        strCnCustomer = strCnCustomer & "CustomerCity as City,CustomerPinCode as Pincode,CustomerMU,CustomerMF,CustomerReligion,CustomerMarriageDate,"
        strCnCustomer = strCnCustomer & "CustomerDOB,CustomerLandLineNumber,CustomerMobileNumber,CustomerEmailId,CustomerFaxNumber "
        Dim CmCustomer As OleDbDataAdapter
        Dim DsCustomer As DataSet

        ' Sorting by name gives the same row order as the name-box search.
        CmCustomer = New OleDbDataAdapter(strCnCustomer & "FROM CustomerMaster order by customername", CnAgentT2)
        DsCustomer = New DataSet
        CmCustomer.Fill(DsCustomer, "Names")
        DataGridView1.DataSource = DsCustomer.Tables(0)
        ' Index 1 is the family code column, because the tick column takes index 0.
        DataGridView1.Columns(1).Width = 60

        ' The grid keeps its reference to the bound table, and disposing the data set and adapters
        ' afterwards does not clear that table.
        CnAgentT2.Close()
        CnAgentT2.Dispose()
        CnAgentT2 = Nothing
        TitleadapT2.Dispose()
        TitledsT2.Dispose()
        CmCustomer.Dispose()
        DsCustomer.Dispose()

    End Sub
    ''' <summary>
    ''' Blanks the edit fields, customer code included, so the next Save takes the insert path. Save
    ''' calls it after an update, and Delete calls it after either outcome.
    ''' </summary>
    Private Sub clear()
        Me.txtCustomerCode.Text = ""
        Me.txtFamilyCode.Text = ""
        Me.ComboMF.Text = ""
        Me.ComboNameTitle.Text = ""
        ComboMUM.Text = ""
        ComboReligion.Text = ""
        Me.txtName.Text = ""
        Me.txtAdd01.Text = ""
        Me.txtColonyName.Text = ""
        Me.txtCity.Text = ""
        Me.txtPinCode.Text = ""
        Me.txtMobileNo.Text = ""
        Me.txtTelNo.Text = ""
        Me.txtEmailId.Text = ""
        Me.txtFaxNo.Text = ""
        ' dtp holds the marriage date and DTPDOB the birth date. Save reads both back through
        ' their Text, and the grid click writes them through Text as well.
        dtp.Text = ""
        DTPDOB.Text = ""
        ComboMUM.Text = ""
        ComboReligion.Text = ""
        Me.ComboMF.Text = ""
    End Sub
    ''' <summary>
    ''' Does the same blanking as clear. The grid click calls it before loading a record, so any
    ''' column that is null in the database leaves its field empty instead of keeping the previous
    ''' customer's value.
    ''' </summary>
    Private Sub cleardv1()
        Me.txtCustomerCode.Text = ""
        Me.txtFamilyCode.Text = ""
        Me.ComboMF.Text = ""
        Me.ComboNameTitle.Text = ""
        ComboMUM.Text = ""
        ComboReligion.Text = ""
        Me.txtName.Text = ""
        Me.txtAdd01.Text = ""
        Me.txtColonyName.Text = ""
        Me.txtCity.Text = ""
        Me.txtPinCode.Text = ""
        Me.txtMobileNo.Text = ""
        Me.txtTelNo.Text = ""
        Me.txtEmailId.Text = ""
        Me.txtFaxNo.Text = ""
        dtp.Text = ""
        DTPDOB.Text = ""
        ComboMUM.Text = ""
        ComboReligion.Text = ""
        Me.ComboMF.Text = ""
    End Sub
    ''' <summary>
    ''' Blanks the same fields as clear and leaves the grid and the family panel as they are. With
    ''' the customer code now empty, the next Save inserts a new customer.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.txtCustomerCode.Text = ""
        Me.txtFamilyCode.Text = ""
        Me.ComboMF.Text = ""
        Me.ComboNameTitle.Text = ""
        ComboMUM.Text = ""
        ComboReligion.Text = ""
        Me.txtName.Text = ""
        Me.txtAdd01.Text = ""
        Me.txtColonyName.Text = ""
        Me.txtCity.Text = ""
        Me.txtPinCode.Text = ""
        Me.txtMobileNo.Text = ""
        Me.txtTelNo.Text = ""
        Me.txtEmailId.Text = ""
        Me.txtFaxNo.Text = ""
        dtp.Text = ""
        DTPDOB.Text = ""

        ComboMUM.Text = ""
        ComboReligion.Text = ""
        Me.ComboMF.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes the customer in the grid's current row, but only when no policyMaster row carries
    ''' its code. Its CustomerMaster, FamilyHistoryMaster and CustomerMasterTemp rows are removed in
    ''' that order, and then the grid is reloaded.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strsql As String = "select *  from CustomerMaster order by customername"
        Dim txtCustCode As String
        If DataGridView1.RowCount > 0 Then
            ' The customer code is read from grid index 2, which is its position in the
            ' seventeen-column layout. Trim removes padding before the code is used as a parameter
            ' and later converted to a number.
            txtCustCode = Trim(Me.DataGridView1(2, DataGridView1.CurrentRow.Index).Value.ToString)
            Dim custcodechk As OleDb.OleDbCommand
            Dim conn As OleDb.OleDbConnection
            conn = New OleDb.OleDbConnection(strConnAgent)
            ' A single matching policy row is enough to block the delete. The reader is only asked
            ' whether a first row exists.
            Dim strcodechk As String = "select PMCustomerCode from policyMaster where PMCustomerCode=?"
            custcodechk = New OleDb.OleDbCommand(strcodechk, conn)
            custcodechk.Parameters.AddWithValue("?", txtCustCode)
            conn.Open()
            Dim readercode As OleDbDataReader
            readercode = custcodechk.ExecuteReader
            ' When Read returns False, no policy refers to this customer, so the delete may
            ' proceed.
            If readercode.Read = False Then

                ' The check connection is closed before the delete connection opens, so the two
                ' are never open together.
                readercode.Close()
                custcodechk.Dispose()
                conn.Close()
                conn.Dispose()

                Dim conn1 As OleDbConnection
                conn1 = New OleDbConnection(strConnAgent)
                Dim strdel As String
                Dim cmddel As OleDbCommand
                Dim cmddeltemp As OleDbCommand
                Dim cmddelfam As OleDbCommand
                Dim strdelfam As String
                Dim deltemp As String
                Dim intcustcode As Integer
                ' CInt raises an exception for text that does not convert to a number, and none of
                ' the three deletes run in that case.
                intcustcode = CInt(txtCustCode)
                ' Here the code goes into the SQL as a bare number, while the FamilyHistoryMaster
                ' delete wraps it in quotes. Each form has to match how that table's CustomerCode
                ' column is typed.
                strdel = "delete from CustomerMaster where CustomerCode=" & intcustcode
                conn1.Open()
                cmddel = New OleDbCommand(strdel, conn1)
                ' The three deletes share conn1 and run one after another.
                cmddel.ExecuteNonQuery()

                cmddel.Dispose()

                'also delete the corresponding FamilyHistoryMaster

                strdelfam = "delete from FamilyHistoryMaster where CustomerCode='" & intcustcode & "'"
                ' Any number of family-history rows may match, including none. ExecuteNonQuery
                ' does not fail when no rows are affected.
                cmddelfam = New OleDbCommand(strdelfam, conn1)
                cmddelfam.ExecuteNonQuery()

                cmddelfam.Dispose()


                ' CustomerMasterTemp rows with this code are removed too, again without an error
                ' when none exist.
                deltemp = "delete from CustomerMasterTemp where CustomerCode=" & intcustcode
                cmddeltemp = New OleDbCommand(deltemp, conn1)
                cmddeltemp.ExecuteNonQuery()

                cmddeltemp.Dispose()

                conn1.Close()
                conn1.Dispose()
                conn1 = Nothing
                MsgBox("Delete Successfully.......", MsgBoxStyle.Information)
                ' Refresh only repaints the grid. The rows change when the data source is replaced
                ' below.
                DataGridView1.Refresh()
                strsql = "SELECT CustomerFamilyCode,CustomerCode,CustomerNameTitle,CustomerName,CustomerAdd01,CustomerStreetCol,"
                strsql = strsql & "CustomerCity,CustomerPinCode,CustomerMU,CustomerMF,CustomerReligion,CustomerMarriageDate,"
                strsql = strsql & "CustomerDOB,CustomerLandLineNumber,CustomerMobileNumber,CustomerEmailId,CustomerFaxNumber FROM CustomerMaster"
                ' The reload takes every column of CustomerMaster, in table order and unsorted.
                ' Until the name box or a save reloads the grid, the headers show raw column names
                ' and the positions follow the table rather than the seventeen-column layout.
                strsql = "select * from CustomerMaster"

                Dim CnCustomer As OleDbConnection
                Dim CmCustomer As OleDbDataAdapter
                Dim DsCustomer As DataSet
                Dim DvCustomer As DataView
                CnCustomer = New OleDbConnection(strConnAgent)
                CmCustomer = New OleDbDataAdapter(strsql, CnCustomer)

                DsCustomer = New DataSet
                CmCustomer.Fill(DsCustomer, "Names")
                DvCustomer = DsCustomer.Tables("Names").DefaultView

                ' DvCustomer.Table is the table the view was built from, so this binds the same
                ' rows as DsCustomer.Tables("Names").
                DataGridView1.DataSource = DvCustomer.Table

                DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                CmCustomer.Dispose()
                DsCustomer.Dispose()
                CnCustomer.Close()
                CnCustomer.Dispose()
                CnCustomer = Nothing
            Else
                ' When a policy exists, the customer and its related rows stay as they are, and
                ' only this message is shown.
                MsgBox("You can't Delete This Record......", MsgBoxStyle.Information, strCompany)
                readercode.Close()
                custcodechk.Dispose()
                conn.Close()

            End If
        End If


        ' clear runs after both outcomes and also when the grid has no rows, so the edit fields
        ' are blanked even when nothing was deleted.
        clear()
    End Sub


    ''' <summary>
    ''' Writes the edit fields to the database, either by update or by insert, and on success
    ''' reloads the grid with the customers whose names begin with the text in the name box.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'First check whether marriage date is proper
        Dim chk1 As Boolean = False
        ' chk1 (insert path) and chkUpdate (update path) mark a married status whose date begins
        ' with two blanks. check2 marks a date shorter than ten characters, and retValue marks a
        ' completed write. The block after the two paths uses all four flags to choose between a
        ' message, a silent exit and a grid reload.
        Dim chkUpdate As Boolean = False
        Dim check2 As Boolean = False
        Dim retValue As Boolean = False
        Dim sqlcust As String

        Dim sqlDOB2 As String
        ' fillcombos rebuilds the three lists with a blank entry while keeping each combo's
        ' current text, before those texts are read as values.
        fillcombos()

        Dim marr As String
        Dim i As Integer
        Dim marrParam As String = ""


        ' A blank family code is stored as 00 on both the update and the insert path.
        If txtFamilyCode.Text = "" Then txtFamilyCode.Text = "00"
        marr = ""
        sqlcust = ""
        i = 0
        ' A filled customer code only comes from a grid click or from typing. Any grid click,
        ' including a click on the tick column, therefore switches Save to update.
        If Me.txtCustomerCode.Text <> "" Then  'means we are updating
            sqlDOB2 = String.Empty
            sqlDOB2 = DBNull.Value.ToString()
            ' Example: status Unmarried starts with U, so marr becomes the slash pattern with
            ' blank positions and dtp is ignored. Status Married with dtp showing 05/11/2010 (ten
            ' characters, first two 05) sets marr to that text.
            If Mid(ComboMUM.Text, 1, 1) <> "M" Then 'not married
                marr = "  /  /    "
            Else
                If dtp.Text.Length >= 10 Then
                    ' A ten-character date that begins with two spaces counts as not entered.
                    ' chkUpdate then skips the write, and the closing block shows the blank-date
                    ' message.
                    chkUpdate = Mid(dtp.Text, 1, 2) = "  "
                    If chkUpdate = False Then '1st char not blank
                        marr = dtp.Text
                    End If

                Else   'now marriage reqd but not given
                    ' A date shorter than ten characters, such as 5/11/2010 with nine, sets
                    ' check2, and the save then ends without writing anything.
                    MsgBox("Marriage Date incomlete", MsgBoxStyle.Information, strCompany)
                    check2 = True
                End If
            End If
            If chkUpdate = False Then
                If check2 = False Then
                    ' Blank contact fields are saved as 0. The text boxes themselves are changed,
                    ' so the form shows 0 afterwards.
                    If Me.txtMobileNo.Text = "" Then Me.txtMobileNo.Text = "0"
                    If Me.txtTelNo.Text = "" Then Me.txtTelNo.Text = "0"
                    If Me.txtEmailId.Text = "" Then Me.txtEmailId.Text = "0"
                    If Me.txtFaxNo.Text = "" Then Me.txtFaxNo.Text = "0"
                    i = 0
                    Dim intCounter As Integer
                    ' Counts the rows whose Column1 cell is ticked. A cell with no value is not
                    ' counted.
                    For intCounter = 0 To Me.DataGridView1.RowCount - 1
                        If Me.DataGridView1.Rows(intCounter).Cells("Column1").Value = True Then
                            i = i + 1
                        End If
                    Next


                    ' Zero or one tick takes the single-record path. That path writes the form
                    ' fields to the customer in txtCustomerCode, whichever row is ticked.
                    If i <= 1 Then 'only one row is checked
                        ' Both branches build the same statement text. Being married or not
                        ' changes only the date value in marr, which was computed above.
                        If Me.ComboMUM.Text <> "Married" Then
                            sqlcust = "Update CustomerMaster set "
                            sqlcust = sqlcust & " CustomerMF =?,"
                            sqlcust = sqlcust & " CustomerFamilyCode =?,"

                            sqlcust = sqlcust & " CustomerNameTitle = ?,"
                            sqlcust = sqlcust & " CustomerReligion = ?,"
                            sqlcust = sqlcust & " CustomerName=?,"

                            sqlcust = sqlcust & " CustomerAdd01=?,"
                            sqlcust = sqlcust & " CustomerStreetCol=?,"
                            sqlcust = sqlcust & " CustomerCity=?,"
                            sqlcust = sqlcust & " CustomerPinCode=?,"
                            sqlcust = sqlcust & " CustomerMobileNumber=?,"
                            sqlcust = sqlcust & " CustomerLandLineNumber=?,"
                            sqlcust = sqlcust & " CustomerEmailid=?,"
                            sqlcust = sqlcust & " CustomerFaxNumber=?,"
                            sqlcust = sqlcust & " CustomerMU=?,"
                            sqlcust = sqlcust & " CustomerMarriagedate=?,"
                            sqlcust = sqlcust & " CustomerDOB=?"
                            sqlcust = sqlcust & " where CustomerCode =?"
                        Else   'married
                            sqlcust = "Update CustomerMaster set "
                            sqlcust = sqlcust & " CustomerMF =?,"
                            sqlcust = sqlcust & " CustomerFamilyCode =?,"

                            sqlcust = sqlcust & " CustomerNameTitle = ?,"
                            sqlcust = sqlcust & " CustomerReligion = ?,"
                            sqlcust = sqlcust & " CustomerName=?,"

                            sqlcust = sqlcust & " CustomerAdd01=?,"
                            sqlcust = sqlcust & " CustomerStreetCol=?,"
                            sqlcust = sqlcust & " CustomerCity=?,"
                            sqlcust = sqlcust & " CustomerPinCode=?,"
                            sqlcust = sqlcust & " CustomerMobileNumber=?,"
                            sqlcust = sqlcust & " CustomerLandLineNumber=?,"
                            sqlcust = sqlcust & " CustomerEmailid=?,"
                            sqlcust = sqlcust & " CustomerFaxNumber=?,"
                            sqlcust = sqlcust & " CustomerMU=?,"
                            sqlcust = sqlcust & " CustomerMarriagedate=?,"
                            sqlcust = sqlcust & " CustomerDOB=?"
                            sqlcust = sqlcust & " where CustomerCode =?"
                        End If

                        Dim conn As OleDbConnection
                        conn = New OleDbConnection(strConnAgent)
                        Dim cmd As OleDbCommand
                        conn.Open()
                        cmd = New OleDbCommand(sqlcust, conn)
                        ' OleDb binds ? markers by position, not by name. These seventeen
                        ' AddWithValue calls must follow the order of the SET list, with the WHERE
                        ' code last.
                        cmd.Parameters.AddWithValue("?", Me.ComboMF.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtFamilyCode.Text)
                        cmd.Parameters.AddWithValue("?", Me.ComboNameTitle.Text)
                        cmd.Parameters.AddWithValue("?", Me.ComboReligion.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtName.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtAdd01.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtColonyName.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtCity.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtPinCode.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtMobileNo.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtTelNo.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtEmailId.Text)
                        cmd.Parameters.AddWithValue("?", Me.txtFaxNo.Text)
                        cmd.Parameters.AddWithValue("?", Me.ComboMUM.Text)
                        ' marr is the slash pattern for a status that is not married, or the date
                        ' text for a married status.
                        cmd.Parameters.AddWithValue("?", marr)
                        cmd.Parameters.AddWithValue("?", Me.DTPDOB.Text)
                        ' Val turns the code text into a number. For example, 12abc gives 12, and
                        ' text with no leading digits gives 0.
                        cmd.Parameters.AddWithValue("?", Val(Me.txtCustomerCode.Text))
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                        cmd = Nothing
                        conn.Close()
                        conn.Dispose()
                        conn = Nothing
                        MsgBox("Data has been Updated  Successfully...", MsgBoxStyle.Information, strCompany)
                        ' clear blanks txtCustomerCode, so the next save inserts. FillOptional
                        ' then puts in placeholder values that satisfy the insert checks.
                        clear()

                        FillOptional()

                    Else  'more than one row given
                        ' Each ticked row gets its own connection and UPDATE. Unticked rows are
                        ' left alone.
                        For intCounter = 0 To Me.DataGridView1.RowCount - 1
                            If Me.DataGridView1.Rows(intCounter).Cells("Column1").Value = True Then
                                ' The form's marital status decides the marriage date, not each
                                ' row's own status. A married form status writes dtp's text to
                                ' every ticked row, and any other status writes marr.
                                If Me.ComboMUM.Text <> "Married" Then
                                    sqlcust = "Update CustomerMaster set "
                                    sqlcust = sqlcust & " CustomerMF =?,"
                                    sqlcust = sqlcust & " CustomerFamilyCode =?,"

                                    sqlcust = sqlcust & " CustomerNameTitle = ?,"
                                    sqlcust = sqlcust & " CustomerReligion = ?,"
                                    sqlcust = sqlcust & " CustomerName=?,"

                                    sqlcust = sqlcust & " CustomerAdd01=?,"
                                    sqlcust = sqlcust & " CustomerStreetCol=?,"
                                    sqlcust = sqlcust & " CustomerCity=?,"
                                    sqlcust = sqlcust & " CustomerPinCode=?,"
                                    sqlcust = sqlcust & " CustomerMobileNumber=?,"
                                    sqlcust = sqlcust & " CustomerLandLineNumber=?,"
                                    sqlcust = sqlcust & " CustomerEmailid=?,"
                                    sqlcust = sqlcust & " CustomerFaxNumber=?,"
                                    sqlcust = sqlcust & " CustomerMU=?,"
                                    sqlcust = sqlcust & " CustomerMarriagedate=?,"
                                    sqlcust = sqlcust & " CustomerDOB=?"
                                    sqlcust = sqlcust & " where CustomerCode =?"
                                    marrParam = marr
                                Else 'Married
                                    sqlcust = "Update CustomerMaster set "
                                    sqlcust = sqlcust & " CustomerMF =?,"
                                    sqlcust = sqlcust & " CustomerFamilyCode =?,"

                                    sqlcust = sqlcust & " CustomerNameTitle = ?,"
                                    sqlcust = sqlcust & " CustomerReligion = ?,"
                                    sqlcust = sqlcust & " CustomerName=?,"

                                    sqlcust = sqlcust & " CustomerAdd01=?,"
                                    sqlcust = sqlcust & " CustomerStreetCol=?,"
                                    sqlcust = sqlcust & " CustomerCity=?,"
                                    sqlcust = sqlcust & " CustomerPinCode=?,"
                                    sqlcust = sqlcust & " CustomerMobileNumber=?,"
                                    sqlcust = sqlcust & " CustomerLandLineNumber=?,"
                                    sqlcust = sqlcust & " CustomerEmailid=?,"
                                    sqlcust = sqlcust & " CustomerFaxNumber=?,"
                                    sqlcust = sqlcust & " CustomerMU=?,"
                                    sqlcust = sqlcust & " CustomerMarriagedate=?,"
                                    sqlcust = sqlcust & " CustomerDOB=?"
                                    sqlcust = sqlcust & " where CustomerCode =?"
                                    marrParam = Me.dtp.Text
                                End If

                                Dim conn As OleDbConnection
                                conn = New OleDbConnection(strConnAgent)
                                Dim cmd As OleDbCommand
                                conn.Open()
                                cmd = New OleDbCommand(sqlcust, conn)
                                ' The ticked rows must come from a 17-column result, as loaded at
                                ' start, by the name box or after a save. In that layout index 0 is
                                ' the tick box, 1 the family code, 2 the customer code and 17 the
                                ' fax number. The load and name-search queries return the same
                                ' columns in the same order.
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(10, intCounter).Value.ToString)
                                ' Every ticked row receives the form's family code, which groups
                                ' several customers under one family. For example, ticking three
                                ' rows with 12 in the family code box sets CustomerFamilyCode to
                                ' 12 on all three. The other columns are written back from each
                                ' row's own cells.
                                cmd.Parameters.AddWithValue("?", Me.txtFamilyCode.Text)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(3, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(11, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(4, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(5, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(6, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(7, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(8, intCounter).Value.ToString)
                                ' Mobile comes from index 15 before landline from index 14,
                                ' because the SET list names the mobile number first.
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(15, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(14, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(16, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(17, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(9, intCounter).Value.ToString)
                                cmd.Parameters.AddWithValue("?", marrParam)
                                cmd.Parameters.AddWithValue("?", DataGridView1.Item(13, intCounter).Value.ToString)
                                ' The code cell, passed through Val, becomes the WHERE value. A
                                ' DBNull cell turns into an empty string and then 0.
                                cmd.Parameters.AddWithValue("?", Val(DataGridView1.Item(2, intCounter).Value.ToString))
                                cmd.ExecuteNonQuery()

                                cmd.Dispose()
                                cmd = Nothing
                                conn.Close()
                                conn.Dispose()
                                conn = Nothing
                            End If

                        Next

                        ' One message covers all ticked rows after the loop ends.
                        MsgBox("Data has been Updated  Successfully...", MsgBoxStyle.Information, strCompany)
                        clear()
                        FillOptional()
                    End If
                    ' retValue records that the update path finished, which lets the closing block
                    ' reload the grid.
                    retValue = True
                End If
            End If
        Else 'means insert

            ' check that the name title is given
            If Me.ComboNameTitle.Text = "" Then
                ' This is the first of the insert checks. They run in a fixed order, stop at the
                ' first empty field and focus it, and nothing is written until all of them pass.
                MsgBox("Name Title can't be Blank", MsgBoxStyle.Information, strCompany)
                Me.ComboNameTitle.Focus()
            Else

                If Me.ComboMF.Text = "" Then
                    MsgBox("Gender Not selected", MsgBoxStyle.Information, strCompany)
                    Me.ComboMF.Focus()
                Else
                    If Me.ComboMUM.Text = "" Then
                        MsgBox("Marital Status not selected", MsgBoxStyle.Information, strCompany)
                        Me.ComboMUM.Focus()
                    Else
                        If Me.ComboReligion.Text = "" Then
                            MsgBox("Religion not selected", MsgBoxStyle.Information, strCompany)
                            Me.ComboReligion.Focus()
                        Else

                            If Me.txtName.Text = "" Then
                                MsgBox("Name can't be Blank", MsgBoxStyle.Information, strCompany)
                                Me.txtName.Focus()
                            Else
                                If Me.txtAdd01.Text = "" Then
                                    MsgBox("Address can't be Blank", MsgBoxStyle.Information, strCompany)
                                    Me.txtAdd01.Focus()
                                Else
                                    If Me.txtColonyName.Text = "" Then
                                        MsgBox("Colony Name/Street can't be Blank", MsgBoxStyle.Information, strCompany)
                                        Me.txtColonyName.Focus()
                                    Else
                                        If Me.txtCity.Text = "" Then
                                            MsgBox("City can't be Blank", MsgBoxStyle.Information, strCompany)
                                            Me.txtCity.Focus()
                                        Else
                                            If Me.txtPinCode.Text = "" Then
                                                MsgBox("Pin Code can't be Blank", MsgBoxStyle.Information, strCompany)
                                                Me.txtPinCode.Focus()
                                            Else
                                                ' IsNumeric also accepts decimal text such as 12.5,
                                                ' so only pin codes that cannot be read as numbers
                                                ' are refused.
                                                If IsNumeric(txtPinCode.Text) = True Then

                                                    sqlDOB2 = String.Empty
                                                    sqlDOB2 = DBNull.Value.ToString()
                                                    If Me.txtMobileNo.Text = "" Then Me.txtMobileNo.Text = "0"
                                                    If Me.txtTelNo.Text = "" Then Me.txtTelNo.Text = "0"
                                                    If Me.txtEmailId.Text = "" Then Me.txtEmailId.Text = "0"
                                                    If Me.txtFaxNo.Text = "" Then Me.txtFaxNo.Text = "0"


                                                    ' Applies the same marriage-date rules as the update
                                                    ' path, with chk1 in place of chkUpdate.
                                                    If Mid(ComboMUM.Text, 1, 1) <> "M" Then 'not married
                                                        marr = "  /  /    "
                                                    Else
                                                        If dtp.Text.Length >= 10 Then
                                                            chk1 = Mid(dtp.Text, 1, 2) = "  "

                                                            If chk1 = False Then '1st char not blank
                                                                marr = dtp.Text
                                                            End If

                                                        Else   'now marriage reqd but not given
                                                            MsgBox("Marriage Date incomlete", MsgBoxStyle.Information, strCompany)
                                                            check2 = True
                                                        End If

                                                    End If
                                                    If chk1 = False Then
                                                        If check2 = False Then
                                                            ' Both branches share the statement text, and only
                                                            ' marrParam differs. CustomerCode is not in the
                                                            ' column list, so the new row's code never comes
                                                            ' from the form.
                                                            If Not (Me.ComboMUM.Text = "Married") Then
                                                                sqlcust = "insert into CustomerMaster (CustomerFamilyCode,CustomerMF,CustomerNameTitle,CustomerReligion,CustomerName, CustomerAdd01,"
                                                                sqlcust = sqlcust & "CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandlIneNumber,"
                                                                sqlcust = sqlcust & "CustomerEmailid, CustomerFaxNumber, CustomerMU,customerMarriagedate,CustomerDOB) values ("
                                                                sqlcust = sqlcust & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                                                                marrParam = marr
                                                            Else
                                                                sqlcust = "insert into CustomerMaster (CustomerFamilyCode,CustomerMF,CustomerNameTitle,CustomerReligion,CustomerName, CustomerAdd01,"
                                                                sqlcust = sqlcust & "CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandlIneNumber,"
                                                                sqlcust = sqlcust & "CustomerEmailid, CustomerFaxNumber, CustomerMU,customerMarriagedate, CustomerDOB) values ("
                                                                sqlcust = sqlcust & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                                                                marrParam = Me.dtp.Text
                                                            End If
                                                            Dim conncust As OleDbConnection
                                                            conncust = New OleDbConnection(strConnAgent)
                                                            conncust.Open()
                                                            Dim rcust As OleDbCommand
                                                            rcust = New OleDbCommand(sqlcust, conncust)
                                                            ' Parameters follow the insert's column list, which
                                                            ' starts with the family code and then gender. The
                                                            ' update's SET list starts with gender instead.
                                                            rcust.Parameters.AddWithValue("?", Me.txtFamilyCode.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.ComboMF.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.ComboNameTitle.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.ComboReligion.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtName.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtAdd01.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtColonyName.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtCity.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtPinCode.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtMobileNo.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtTelNo.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtEmailId.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.txtFaxNo.Text)
                                                            rcust.Parameters.AddWithValue("?", Me.ComboMUM.Text)
                                                            rcust.Parameters.AddWithValue("?", marrParam)
                                                            rcust.Parameters.AddWithValue("?", Me.DTPDOB.Text)
                                                            rcust.ExecuteNonQuery()

                                                            rcust.Dispose()
                                                            rcust = Nothing
                                                            conncust.Close()
                                                            conncust.Dispose()
                                                            conncust = Nothing
                                                            retValue = True

                                                        End If
                                                    End If
                                                Else
                                                    ' A non-numeric pin code leaves retValue False, so
                                                    ' after this message the closing block exits without
                                                    ' reloading.
                                                    MsgBox("Pin code should be Numeric", MsgBoxStyle.Information, strCompany)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If


        End If
        ' If chk1 or chkUpdate is set, a married status has a blank-started date and the
        ' blank-date message is shown. Otherwise a failed check exits quietly, and a completed
        ' write reloads the grid.
        If chk1 = False Then
            If chkUpdate = False Then
                ' check2 covers a short marriage date, and a False retValue covers a failed insert
                ' check.
                If check2 = True OrElse retValue = False Then
                    check2 = False
                    Exit Sub
                End If
                retValue = False

                DataGridView1.Visible = True

                Dim selctr As Integer

                ' After an update, clear has already blanked the name box, so the length is 0.
                ' left(Customername,0) is then empty on both sides, and every customer with a
                ' non-null name comes back. After an insert the box still holds the new name: Ram
                ' gives left(Customername,3) = Ram.
                selctr = Me.txtName.Text.Length

                Dim CnCustomer As OleDbConnection
                Dim strCnCustomer As String
                strCnCustomer = "SELECT CustomerFamilyCode,CustomerCode,CustomerNameTitle,CustomerName,CustomerAdd01,CustomerStreetCol,"
                strCnCustomer = strCnCustomer & "CustomerCity,CustomerPinCode,CustomerMU,CustomerMF,CustomerReligion,CustomerMarriageDate,"

                Dim CmCustomer As OleDbDataAdapter
                Dim DsCustomer As DataSet
                CnCustomer = New OleDbConnection(strConnAgent)

                ' This query selects the same seventeen columns in the same order as the load, but
                ' without aliases and without ORDER BY, so the headers are renamed by position
                ' below.
                CmCustomer = New OleDbDataAdapter(strCnCustomer & "CustomerDOB,CustomerLandLineNumber,CustomerMobileNumber,CustomerEmailId,CustomerFaxNumber FROM CustomerMaster " & _
                                                 " where left(Customername," & selctr & ") = ?", CnCustomer)
                CmCustomer.SelectCommand.Parameters.AddWithValue("?", Me.txtName.Text.ToString)
                DsCustomer = New DataSet
                CmCustomer.Fill(DsCustomer, "Names")
                DataGridView1.DataSource = DsCustomer.Tables(0)
                ' The header texts here last only until another load replaces the data source. The
                ' load and the name-box search show their alias headers instead.
                DataGridView1.Columns(1).HeaderText = "Family Code"
                DataGridView1.Columns(2).HeaderText = "Customer Code"
                DataGridView1.Columns(3).HeaderText = "Title "
                DataGridView1.Columns(4).HeaderText = "Name"
                DataGridView1.Columns(5).HeaderText = "Address"
                DataGridView1.Columns(6).HeaderText = "Street Name"
                DataGridView1.Columns(7).HeaderText = "City"
                DataGridView1.Columns(8).HeaderText = "Pin Code"
                DataGridView1.Columns(9).HeaderText = "Marital Status"
                DataGridView1.Columns(10).HeaderText = "Gender"
                DataGridView1.Columns(11).HeaderText = "Religion"
                DataGridView1.Columns(12).HeaderText = "Marriage Date"
                DataGridView1.Columns(13).HeaderText = "Date of Birth"
                DataGridView1.Columns(14).HeaderText = "Tel. No"
                DataGridView1.Columns(15).HeaderText = "Mobile No"
                DataGridView1.Columns(16).HeaderText = "Email ID"
                DataGridView1.Columns(17).HeaderText = "Fax No"
                DataGridView1.Columns(1).Width = 100
                CmCustomer.Dispose()
                DsCustomer.Dispose()
                check2 = True
            Else
                ' Reached from the update path when chkUpdate is set.
                MsgBox("Marriage Date Blank", MsgBoxStyle.Information, strCompany)
            End If
        Else
            ' Reached from the insert path when chk1 is set.
            MsgBox("Marriage Date Blank", MsgBoxStyle.Information, strCompany)
        End If

    End Sub
    Private Sub btnShowExtendedCustMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowExtendedCustMaster.Click
        ' Does nothing until a grid click or typing has filled the customer code.
        If txtCustomerCode.Text = "" Then
            Exit Sub
        End If

        ' Values are read from the form as it stands, so edits that have not been saved are passed
        ' on as well. Val gives 0 for a blank or non-numeric code.
        u.NameTitleforHealthHistory = ComboNameTitle.Text
        u.NameForHealthHistory = txtName.Text
        u.CusCodeForFamHealthHistory = Val(txtCustomerCode.Text)
        u.FamilyCode = Val(txtFamilyCode.Text)
        u.CustomerDOB = DTPDOB.Text

        CustomerMasterExtended.Show()

    End Sub
    ''' <summary>
    ''' Shows the family panel with all NewFamilyMaster rows sorted by name. It also blanks the
    ''' family code so that it can be filled from a row picked in the panel.
    ''' </summary>
    Private Sub btnShowFamilyMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFamilyMaster.Click
        Dim countChar2 As Integer
        panelFM.Visible = True
        Me.DataGridView2.Visible = True
        countChar2 = Me.txtName.Text.Length


        Dim CnFam1 As OleDbConnection
        Dim CmFam1 As OleDbDataAdapter
        Dim DsFam1 As DataSet
        Dim DvFam1 As DataView


        CnFam1 = New OleDbConnection(strConnAgent)

        ' Fourteen columns with short aliases. DataGridView2_CellClick reads them by positions 0
        ' to 13, so this order must match that handler and the search query.
        CmFam1 = New OleDbDataAdapter("select FamilyCode as Code,FamilyNameTitle as Title,FamilyName as Name,FamilyAdd1 as Address,FamilyAdd2 as Colony,FamilyAdd3 as City,FamilyPIN as PIN,FamilyMob as Mobile,FamilyTel as Tel,FamilyFax as Fax,FamilyMarital as Marital,FamilyGender as Gender,FamilyReligion as Religion,FamilyEmail as EMail from NewFamilyMaster order by FamilyName", CnFam1)

        DsFam1 = New DataSet
        CmFam1.Fill(DsFam1, "Family")
        DvFam1 = DsFam1.Tables("Family").DefaultView
        DataGridView2.DataSource = DvFam1.Table
        ' If no family row is then picked, a save stores 00 as the family code.
        Me.txtFamilyCode.Text = ""
        DataGridView2.Columns(0).Width = 50
        DataGridView2.Columns(1).Width = 50
        DataGridView2.Columns(2).Width = 170
        DataGridView2.Columns(3).Width = 100
        DataGridView2.Columns(4).Width = 100
        DataGridView2.Columns(5).Width = 100
        DataGridView2.Columns(6).Width = 80
        DataGridView2.Columns(7).Width = 80
        DataGridView2.Columns(8).Width = 80
        DataGridView2.Columns(9).Width = 80
        DataGridView2.Columns(10).Width = 80
        DataGridView2.Columns(11).Width = 80
        DataGridView2.Columns(12).Width = 80
        DataGridView2.Columns(13).Width = 200
        CmFam1.Dispose()
        DsFam1.Dispose()
        CnFam1.Close()
        CnFam1.Dispose()
        CnFam1 = Nothing
    End Sub

    ''' <summary>
    ''' Filters the family panel to the names that begin with the trimmed search text.
    ''' </summary>
    Private Sub btnSrchOnName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSrchOnName.Click
        If txt_fsearch.Text = "" Then
            MsgBox("Please Enter Family Name", MsgBoxStyle.Information, strCompany)
            Me.txt_fsearch.Focus()
            Exit Sub
        End If
        ' Any exception in the search is caught and shown in a message.
        Try
            Me.DataGridView2.Refresh()
            Dim CnFam1 As OleDbConnection
            Dim CmFam1 As OleDbDataAdapter
            Dim DsFam1 As DataSet
            Dim DvFam1 As DataView
            Dim strSrFam1 As String
            CnFam1 = New OleDbConnection(strConnAgent)
            ' Uses the same fourteen columns, in the same order, as the family button's query, so
            ' the panel's click handler works with either result.
            strSrFam1 = "SELECT FamilyCode as Code,FamilyNameTitle as Title,FamilyName as Name,FamilyAdd1 as Address,FamilyAdd2 as Colony,FamilyAdd3 as City,FamilyPIN as PIN,FamilyMob as Mobile,FamilyTel as Tel,FamilyFax as Fax,FamilyMarital as Marital,FamilyGender as Gender,FamilyReligion as Religion,FamilyEmail as EMail from NewFamilyMaster where FamilyName like ? order by FamilyName"

            CmFam1 = New OleDbDataAdapter(strSrFam1, CnFam1)
            ' The trailing % makes LIKE a prefix match: abc becomes abc% and matches abcd as well
            ' as abc.
            CmFam1.SelectCommand.Parameters.AddWithValue("?", Trim(Me.txt_fsearch.Text) & "%")
            DsFam1 = New DataSet
            CmFam1.Fill(DsFam1, "Names")
            DvFam1 = DsFam1.Tables("Names").DefaultView
            DataGridView2.DataSource = DvFam1.Table
            DataGridView2.Columns(0).Width = 50
            DataGridView2.Columns(1).Width = 50
            DataGridView2.Columns(2).Width = 170
            DataGridView2.Columns(3).Width = 100
            DataGridView2.Columns(4).Width = 100
            DataGridView2.Columns(5).Width = 100
            DataGridView2.Columns(6).Width = 80
            DataGridView2.Columns(7).Width = 80
            DataGridView2.Columns(8).Width = 80
            DataGridView2.Columns(9).Width = 80
            DataGridView2.Columns(10).Width = 80
            DataGridView2.Columns(11).Width = 80
            DataGridView2.Columns(12).Width = 80
            DataGridView2.Columns(13).Width = 200
            CmFam1.Dispose()
            DsFam1.Dispose()
            CnFam1.Close()
            CnFam1.Dispose()
            CnFam1 = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, strCompany)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the clicked row's customer from the database into the edit fields. Because this fills
    ''' txtCustomerCode, it also switches Save to update.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim tmprowindex As Integer
        ' cleardv1 runs first so that null columns below leave their fields blank. fillcombos then
        ' rebuilds the lists with their blank entries.
        cleardv1()
        fillcombos()

        tmprowindex = Me.DataGridView1.CurrentRow.Index
        ' The code comes from index 2, the customer code column of the seventeen-column layout.
        txtCustomerCode.Text = (DataGridView1(2, tmprowindex).Value)
        Dim strsqltmp As String

        ' Val turns the code into a number before it is joined into the SQL. A blank code gives 0.
        strsqltmp = "select * from customermaster where customercode=" & Val(txtCustomerCode.Text)
        Dim cmd As OleDbCommand
        Dim dtr As OleDbDataReader
        Dim conn As OleDbConnection
        conn = New OleDbConnection(strConnAgent)
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDbCommand(strsqltmp, conn)

        dtr = cmd.ExecuteReader
        ' Only the first matching row is read, and HasRows then tells whether any row matched at
        ' all.
        dtr.Read()


        If dtr.HasRows = False Then
            MsgBox("Customer Master does not exist for code=" & txtCustomerCode.Text, MsgBoxStyle.Information, strCompany)
        Else
            ' Family code and title are read without a null check. The other columns are copied
            ' only when they are not null.
            txtFamilyCode.Text = (dtr("CustomerFamilyCode"))

            If IsDBNull(((dtr("customermf")))) = False Then ComboMF.Text = (dtr("customerMF"))

            ComboNameTitle.Text = (dtr("CustomerNameTitle"))
            If IsDBNull(((dtr("customerMU")))) = False Then ComboMUM.Text = (dtr("CustomerMU"))


            If IsDBNull(((dtr("CustomerReligion")))) = False Then ComboReligion.Text = (dtr("CustomerReligion"))


            If IsDBNull(((dtr("customerdob")))) = False Then
                ' Builds the displayed date from characters 1–2, 4–5 and 7–10 of the stored value,
                ' joined by slashes. For example, 05-11-2010 becomes 05/11/2010.
                DTPDOB.Text = Mid((dtr("CustomerDOB")), 1, 2) & "/" & Mid((dtr("customerdob")), 4, 2) & "/" & Mid((dtr("customerdob")), 7, 4)
            End If

            If IsDBNull(((dtr("CustomerMarriageDate")))) = False Then
                ' Rebuilds the marriage date the same way. A null date leaves dtp as cleardv1 left
                ' it.
                dtp.Text = Mid((dtr("CustomerMarriageDate")), 1, 2) & "/" & Mid((dtr("CustomerMarriageDate")), 4, 2) & "/" & Mid((dtr("CustomerMarriageDate")), 7, 4)
            End If

            If IsDBNull(((dtr("customername")))) = False Then txtName.Text = (dtr("customername"))

            If IsDBNull(((dtr("CustomerAdd01")))) = False Then txtAdd01.Text = (dtr("customeradd01"))

            If IsDBNull(((dtr("customerstreetcol")))) = False Then txtColonyName.Text = (dtr("customerstreetcol"))

            If IsDBNull(((dtr("CustomerCity")))) = False Then txtCity.Text = (dtr("CustomerCity"))

            If IsDBNull(((dtr("CustomerPinCode")))) = False Then txtPinCode.Text = (dtr("CustomerPinCode"))

            If IsDBNull(((dtr("CustomerMobileNumber")))) = False Then txtMobileNo.Text = (dtr("CustomerMobileNumber"))

            If IsDBNull(((dtr("CustomerLandLineNumber")))) = False Then txtTelNo.Text = (dtr("CustomerLandLineNumber"))

            If IsDBNull(((dtr("CustomerEmailId")))) = False Then txtEmailId.Text = (dtr("CustomerEmailId"))

            If IsDBNull(((dtr("CustomerFaxNumber")))) = False Then txtFaxNo.Text = (dtr("CustomerFaxNumber"))
        End If


        dtr.Close()
        cmd.Dispose()
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
        Exit Sub

    End Sub
    ''' <summary>
    ''' Copies the picked family row into the edit fields and hides the panel. The customer code is
    ''' not touched, so with a blank code the next save inserts a new customer from these values,
    ''' and with a loaded code it overwrites that customer.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Dim tmprowindex As Integer
        tmprowindex = Me.DataGridView2.CurrentRow.Index

        ' The row is copied only when the grid has more than one row. With exactly one row the
        ' fields stay as they were, but the panel still closes.
        If DataGridView2.RowCount > 1 Then

            Me.txtFamilyCode.Text = DataGridView2(0, tmprowindex).Value 'family code
            Me.ComboNameTitle.Text = DataGridView2(1, tmprowindex).Value 'name title
            Me.txtName.Text = DataGridView2(2, tmprowindex).Value
            Me.txtAdd01.Text = DataGridView2(3, tmprowindex).Value
            Me.txtColonyName.Text = DataGridView2(4, tmprowindex).Value
            Me.txtCity.Text = DataGridView2(5, tmprowindex).Value
            Me.txtPinCode.Text = DataGridView2(6, tmprowindex).Value
            ' In the panel query, Tel is index 8 and Mobile is index 7, which is why they appear
            ' here in crossed order. Email sits last at index 13.
            Me.txtTelNo.Text = DataGridView2(8, tmprowindex).Value
            Me.txtMobileNo.Text = DataGridView2(7, tmprowindex).Value
            Me.txtFaxNo.Text = DataGridView2(9, tmprowindex).Value
            Me.txtEmailId.Text = DataGridView2(13, tmprowindex).Value
            ' Gender is index 11 and marital status is index 10.
            Me.ComboMF.Text = DataGridView2(11, tmprowindex).Value
            Me.ComboMUM.Text = DataGridView2(10, tmprowindex).Value
            Me.ComboReligion.Text = DataGridView2(12, tmprowindex).Value
        End If

        Me.panelFM.Hide()
    End Sub
    ''' <summary>
    ''' Rebuilds the three fixed lists, each with a blank item at the end, and keeps the text each
    ''' combo showed. A value set from a record, or an empty one, survives the rebuild.
    ''' </summary>
    Private Sub fillcombos()
        Dim CMFcombo As String
        Dim ComboRel As String

        ' The texts are saved before Items.Clear and restored at the end, so the rebuild does not
        ' lose the chosen values.
        CMFcombo = Me.ComboMF.Text
        ComboRel = Me.ComboReligion.Text
        Dim cMUMcombo As String
        cMUMcombo = Me.ComboMUM.Text

        Me.ComboMF.Items.Clear()
        ''' Fill all the combos 
        ComboMF.Items.Add("Male")
        ComboMF.Items.Add("Female")
        ComboMF.Items.Add("")

        ComboReligion.Items.Clear()
        ComboReligion.Items.Add("Hindu")
        ComboReligion.Items.Add("Sikh")
        ComboReligion.Items.Add("Jain")
        ComboReligion.Items.Add("Budhist")
        ComboReligion.Items.Add("Christian")
        ComboReligion.Items.Add("Muslim")
        ComboReligion.Items.Add("Parsi")
        ComboReligion.Items.Add("")

        'combo for married / un
        ComboMUM.Items.Clear()
        ComboMUM.Items.Add("Married")
        ComboMUM.Items.Add("Unmarried")
        ComboMUM.Items.Add("")

        'fill mumcombo
        ComboMUM.Text = cMUMcombo

        'fill religion
        ComboReligion.Text = ComboRel

        'fill gender
        ComboMF.Text = CMFcombo

    End Sub
    ''' <summary>
    ''' Puts placeholder values in after an update so that a following insert passes the address,
    ''' colony, city and pin checks: NA is not blank and 0 passes IsNumeric. Email and fax get
    ''' placeholders too. A new insert then needs only title, gender, status, religion and name.
    ''' </summary>
    Private Sub FillOptional()
        txtAdd01.Text = "NA"
        txtColonyName.Text = "NA"
        txtEmailId.Text = "NA"
        txtCity.Text = "NA"
        txtPinCode.Text = "0"
        txtFaxNo.Text = "0"

    End Sub
    ''' <summary>
    ''' Hides the family panel without copying anything into the form.
    ''' </summary>
    Private Sub panelbtnExitn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelbtnExitn.Click
        panelFM.Hide()

    End Sub

    ''' <summary>
    ''' Runs a query on every key release in the name box and replaces the grid with the
    ''' seventeen-column layout.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp

        ' Example: typing ra gives length 2 and the parameter RA, so ucase(mid(customername,1,2))
        ' = RA matches both Rajan and RAMESH. An empty box gives length 0 and lists every customer
        ' with a non-null name.
        Dim selctr As Integer
        selctr = Me.txtName.Text.Length
        Dim strsrch As String = ""
        Dim cnstrch As OleDbConnection
        Dim dastrsrch As OleDbDataAdapter
        Dim dssrch As DataSet
        strsrch = "SELECT CustomerFamilyCode as FamCode,CustomerCode as CusCode,CustomerNameTitle as Titlename, CustomerName as CusName,CustomerAdd01 as Add01,CustomerStreetCol as Add02,"
        strsrch = strsrch & " CustomerCity as City,CustomerPinCode as Pincode,CustomerMU,CustomerMF,CustomerReligion,CustomerMarriageDate,"
        strsrch = strsrch & "CustomerDOB,CustomerLandLineNumber,CustomerMobileNumber,CustomerEmailId,CustomerFaxNumber "

        ' The length goes into the SQL text as a number, while the typed text is passed as a
        ' parameter. The aliases match the load query, so readers that go by index see the same
        ' layout.
        strsrch = strsrch & "FROM CustomerMaster  where ucase(mid(customername,1," & selctr & "))=?  order by customername"
        cnstrch = New OleDbConnection(strConnAgent)
        ' Open is called here explicitly, although Fill would also open a closed connection.
        If cnstrch.State = ConnectionState.Closed Then cnstrch.Open()
        dastrsrch = New OleDbDataAdapter(strsrch, cnstrch)
        ' UCase on both sides makes the match ignore case.
        dastrsrch.SelectCommand.Parameters.AddWithValue("?", UCase(Me.txtName.Text))
        dssrch = New DataSet
        dastrsrch.Fill(dssrch, "customers")
        DataGridView1.DataSource = dssrch.Tables(0)
        ' Index 1 is the family code column, as in the load.
        DataGridView1.Columns(1).Width = 60
        cnstrch.Close()
        cnstrch.Dispose()
        cnstrch = Nothing
        dastrsrch.Dispose()
        dssrch.Dispose()

    End Sub


End Class
