' Maintains rows of the BranchMaster table through OLE DB, using two lookup combos and a grid for
' picking and searching branches. Loading fills the title and company combos and the grid. A grid
' click copies the current row's columns into the entry boxes. Save writes those boxes back as an
' update when the branch code already exists, or as an insert when it does not, and Delete removes
' the row whose code sits in the grid's current row. Typing in the branch code or name box
' refilters the grid by prefix, and each database step opens its own connection from strConnAgent,
' so the grid and the entry boxes are the state the handlers share.
Imports System.Data.OleDb
Public Class BranchMaster
    Private Sub BranchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Left = 299

        u.FrmControlClear(Me)

        Dim cn As OleDb.OleDbConnection
        cn = New OleDbConnection(strConnAgent)

        ' Fill opens the closed connection itself and closes it again when done, so the three
        ' loads below need no explicit Open.
        Dim cd As New OleDb.OleDbDataAdapter("SELECT * FROM titlenames", cn)
        Dim ds As New DataSet
        cd.Fill(ds, "Titles")
        Dim dv As DataView = ds.Tables("Titles").DefaultView
        ComboNameTitle.DataSource = dv
        ComboNameTitle.DisplayMember = "TitleName"
        ' Selecting index 0 needs at least one row in titlenames; an empty table makes this
        ' assignment throw while the form loads.
        ComboNameTitle.SelectedIndex = 0


        Dim cd1 As New OleDb.OleDbDataAdapter("Select * from CompanyNames", cn)
        Dim ds1 As New DataSet
        cd1.Fill(ds1, "Company")
        Dim dv1 As DataView = ds1.Tables("Company").DefaultView
        ComboBranchCompany.DataSource = dv1
        ComboBranchCompany.DisplayMember = "CompanyName"
        ' The same holds for CompanyNames: an empty table leaves no index 0 to select.
        ComboBranchCompany.SelectedIndex = 0


        ' The grid shows the BranchMaster columns in table order, and the cell-click and delete
        ' handlers read cells by those positions, so a change to the table's column order shifts
        ' which box each cell lands in.
        Dim cd2 As New OleDb.OleDbDataAdapter("SELECT * FROM BranchMaster ", cn)
        Dim ds2 As New DataSet
        cd2.Fill(ds2, "Names")
        Dim dv2 As DataView = ds2.Tables("Names").DefaultView

        DataGridView1.DataSource = dv2.Table


        cd.Dispose()
        ds.Dispose()
        cd1.Dispose()
        ds1.Dispose()
        cd2.Dispose()
        ds2.Dispose()
        cn.Close()
        cn.Dispose()
        cn = Nothing

    End Sub

    ''' <summary>
    ''' Blanks TextBox controls placed on the form and those one level inside a container control;
    ''' boxes nested deeper and the two combos keep their text.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim intCtrl As Integer
        For intCtrl = 1 To Me.Controls.Count - 1
            If TypeOf Me.Controls(intCtrl) Is TextBox Then
                Me.Controls(intCtrl).Text = ""
            End If
            ' Each top-level control's own child list is scanned too, so text boxes in a panel or
            ' group box are cleared; a control with no children gives an empty loop.
            For Each ctlChild As Control In Me.Controls(intCtrl).Controls
                If TypeOf ctlChild Is TextBox Then ctlChild.Text = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Deletes the branch whose code is in the grid's current row after a Yes/No confirmation, then
    ''' reloads the grid from the table so the removed row disappears. An exception from the read,
    ''' the command or the reload ends in the Catch, which shows its message with strCompany as the
    ''' box title.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' An empty grid stops here before CurrentRow is touched.
            If DataGridView1.RowCount <= 0 Then
                MsgBox("Record Not Exist for Delete?", MsgBoxStyle.Information, strCompany)
                Exit Sub
            End If
            If MsgBox("Do you want to Delete this Record ?", MsgBoxStyle.YesNo, strCompany) = MsgBoxResult.Yes Then
                ' Column 2 holds the branch code, matching the cell-click mapping. The code is
                ' read as text, so letters and leading zeros are kept.
                Dim intBranchCode As String = Convert.ToString(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value)
                Dim rs1 As String = ""

                rs1 = "Delete from BranchMaster where Branchcode = ?"


                Dim cn As OleDb.OleDbConnection
                cn = New OleDbConnection(strConnAgent)

                Dim cm As OleDbCommand


                cn.Open()

                cm = New OleDbCommand(rs1, cn)
                ' OLE DB fills ? markers by position, not by parameter name, so this single value
                ' fills the one marker in the WHERE clause. Trim drops surrounding spaces, so a
                ' cell holding " B01 " binds "B01".
                cm.Parameters.AddWithValue("@BranchCode", Trim(intBranchCode))

                cm.ExecuteReader.Close()

                cm.Dispose()
                cm = Nothing
                cn.Close()
                cn.Dispose()
                cn = Nothing
                MsgBox("Record Deleted Successfully......", MsgBoxStyle.Information, strCompany)
                DataGridView1.Refresh()

                ' A fresh adapter and data set rebuild the grid from BranchMaster, so it shows the
                ' table after the delete rather than the rows it held before.
                Dim cn1 As OleDb.OleDbConnection
                cn1 = New OleDbConnection(strConnAgent)

                Dim cd1 As New OleDb.OleDbDataAdapter("SELECT * FROM BranchMaster ", cn1)
                Dim ds1 As New DataSet
                cd1.Fill(ds1, "Names")
                Dim dv1 As DataView = ds1.Tables("Names").DefaultView
                DataGridView1.DataSource = dv1.Table

                cd1.Dispose()
                ds1.Dispose()
                cn1.Close()
                cn1.Dispose()
                cn1 = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strCompany)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the entry boxes, then writes one BranchMaster row keyed by the branch code, with a
    ''' SELECT on the code choosing between UPDATE and INSERT. After a successful write the boxes
    ''' are cleared and the grid is reloaded with the whole table. A validation failure shows a
    ''' message and returns before any connection is opened. A failed write shows the database's
    ''' message and returns without clearing the boxes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim rep As Boolean = False
        Dim Reps As Boolean = False
        ' Only an empty string fails these checks, so a code or name made of spaces passes and is
        ' saved as typed.
        If txtBranchCode.Text = "" Then
            MsgBox("Branch Code can't be Blank", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If txtBranchName.Text = "" Then
            MsgBox("Branch Name can't be Blank", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        ' The manager name is the third required field; when it is empty the Else branch at the
        ' end of this sub reports it.
        If txtName.Text <> "" Then

            ' A blank pin code is replaced by "0" in the box itself, so the numeric check is
            ' skipped and both the box and the stored row show "0".
            If txtPinCode.Text <> "" Then
                Reps = Not IsNumeric(txtPinCode.Text)
                If Reps Then MsgBox("Pin Code must be numeric", MsgBoxStyle.Information, strCompany)

            Else
                txtPinCode.Text = "0"
            End If
            ' A non-numeric pin code or mobile number leaves Reps or rep True, and the sub ends
            ' with a message and nothing saved. IsNumeric accepts signs and decimals, so "-5" or
            ' "1.5" still pass.
            If Reps = False Then
                If txtMobileNo.Text <> "" Then
                    If txtMobileNo.Text <> "" Then
                        rep = Not IsNumeric(txtMobileNo.Text)
                        If rep Then MsgBox("Mobile Number must be numeric", MsgBoxStyle.Information, strCompany)
                    End If

                End If

                ' Once both numeric checks pass, each empty optional box gets "0" written into it,
                ' so mobile, landline, email and fax are never stored as empty strings. These "0"s
                ' stay visible in the boxes if the write then fails.
                If rep = False Then
                    If txtMobileNo.Text = "" Then
                        txtMobileNo.Text = "0"
                    End If
                    If txtTelNo.Text = "" Then
                        txtTelNo.Text = "0"
                    End If
                    If txtEmailId.Text = "" Then
                        txtEmailId.Text = "0"
                    End If
                    If txtFaxNo.Text = "" Then
                        txtFaxNo.Text = "0"
                    End If


                    Dim rs As String = ""
                    ' Looking up the exact code decides the path: a matching row means update,
                    ' none means insert.
                    rs = "Select * from BranchMaster where Branchcode = ?"


                    Dim cn As OleDb.OleDbConnection
                    cn = New OleDbConnection(strConnAgent)
                    cn.Open()
                    Dim rdr As OleDb.OleDbDataReader
                    Dim cmm As OleDb.OleDbCommand
                    cmm = New OleDbCommand(rs, cn)
                    cmm.Parameters.AddWithValue("@BranchCode", txtBranchCode.Text)
                    rdr = cmm.ExecuteReader
                    ' HasRows only reports whether a match exists; the reader is not advanced and
                    ' stays open on cn until cn is closed after the write.
                    If rdr.HasRows = True Then
                        ' The thirteen SET markers run in this order and the WHERE marker comes
                        ' last, fourteen in all, and the parameter list below has to mirror that
                        ' order.
                        rs = "Update BranchMaster set "
                        rs = rs & " BranchName =?,"
                        rs = rs & " BranchCompanyName =?,"
                        rs = rs & " BranchManagerNameTitle = ?,"
                        rs = rs & " BranchManagerName=?,"
                        rs = rs & " BranchManagerDesignation=?,"
                        rs = rs & " BranchAdd01=?,"
                        rs = rs & " BranchStreetCol=?,"
                        rs = rs & " BranchCity=?,"
                        rs = rs & " BranchPinCode=?,"
                        rs = rs & " BranchMobileNumber=?,"
                        rs = rs & " BranchLandLineNumber=?,"
                        rs = rs & " BranchEmailid=?,"
                        rs = rs & " BranchFaxNumber=?"
                        rs = rs & " where BranchCode =?"

                        ' The write runs on a second connection while cn is still held by the open
                        ' reader from the existence check.
                        Dim cn1 As OleDb.OleDbConnection
                        cn1 = New OleDbConnection(strConnAgent)
                        Dim cm As OleDbCommand
                        cn1.Open()
                        cm = New OleDbCommand(rs, cn1)
                        ' Markers are filled by position, so these AddWithValue calls must keep
                        ' the order of the SET list; renaming a parameter changes nothing, but
                        ' swapping two lines writes each value into the other's column.
                        cm.Parameters.AddWithValue("@BranchName", txtBranchName.Text)
                        ' Mid keeps at most the first 40 characters, so a 55-character company
                        ' name is stored as its first 40, while a shorter name passes whole.
                        cm.Parameters.AddWithValue("@BranchCompanyName", Mid(ComboBranchCompany.Text, 1, 40))
                        cm.Parameters.AddWithValue("@BranchManagerNameTitle", ComboNameTitle.Text)
                        cm.Parameters.AddWithValue("@BranchManagerName", txtName.Text)
                        cm.Parameters.AddWithValue("@BranchManagerDesignation", txtDesignation.Text)
                        cm.Parameters.AddWithValue("@BranchAdd01", txtAdd01.Text)
                        cm.Parameters.AddWithValue("@BranchStreetCol", txtColonyName.Text)
                        cm.Parameters.AddWithValue("@BranchCity", txtCity.Text)
                        cm.Parameters.AddWithValue("@BranchPinCode", txtPinCode.Text)
                        cm.Parameters.AddWithValue("@BranchMobileNumber", txtMobileNo.Text)
                        cm.Parameters.AddWithValue("@BranchLandLineNumber", txtTelNo.Text)
                        cm.Parameters.AddWithValue("@BranchEmailid", txtEmailId.Text)
                        cm.Parameters.AddWithValue("@BranchFaxNumber", txtFaxNo.Text)
                        ' The code is added last because its marker is the WHERE marker at the end
                        ' of the statement.
                        cm.Parameters.AddWithValue("@BranchCode", txtBranchCode.Text)
                        Try
                            cm.ExecuteNonQuery()
                        Catch ex As Exception
                            ' On a failed update the command, both connections and the reader are
                            ' closed and the sub returns, leaving the entry boxes and grid as they
                            ' were.
                            cm.Dispose()
                            cn1.Close()
                            rdr.Close()
                            cn.Close()
                            MsgBox(ex.Message, MsgBoxStyle.Critical, strCompany)
                            Exit Sub
                        End Try
                        cm.Dispose()
                        cm = Nothing
                        cn1.Close()
                        cn1.Dispose()
                        cn1 = Nothing
                        DataGridView1.Refresh()
                        MsgBox("Record Updated Successfully......")

                        ' Reloads the full table into the grid so the updated row shows its new
                        ' values.
                        Dim cn2 As OleDb.OleDbConnection
                        cn2 = New OleDbConnection(strConnAgent)

                        Dim cd2 As New OleDb.OleDbDataAdapter("SELECT * FROM BranchMaster ", cn2)
                        Dim ds2 As New DataSet
                        cd2.Fill(ds2, "Names")
                        Dim dv2 As DataView = ds2.Tables("Names").DefaultView
                        DataGridView1.DataSource = dv2.Table
                        DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                        cd2.Dispose()
                        ds2.Dispose()
                        cn2.Close()
                        cn2.Dispose()
                        cn2 = Nothing


                    Else
                        ' The column list and the fourteen markers line up one to one with
                        ' BranchCode first, and the parameters below are added in that same order.
                        rs = "insert into BranchMaster(BranchCode,BranchName,BranchCompanyName, BranchManagerNametitle, BranchManagerName, BranchManagerDesignation, BranchAdd01," & _
                            "BranchStreetCol, BranchCity, BranchPinCode, BranchMobileNumber, BranchLandlineNumber,"
                        rs = rs & "BranchEmailid, BranchFaxNumber) values ("
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?,"
                        rs = rs & "?)"

                        Dim cn1 As OleDb.OleDbConnection
                        cn1 = New OleDbConnection(strConnAgent)
                        Dim cm As OleDbCommand
                        cn1.Open()
                        cm = New OleDbCommand(rs, cn1)
                        cm.Parameters.AddWithValue("@BranchCode", txtBranchCode.Text)
                        cm.Parameters.AddWithValue("@BranchName", txtBranchName.Text)
                        cm.Parameters.AddWithValue("@BranchCompanyName", ComboBranchCompany.Text)
                        cm.Parameters.AddWithValue("@BranchManagerNametitle", ComboNameTitle.Text)
                        cm.Parameters.AddWithValue("@BranchManagerName", txtName.Text)
                        ' On insert the designation keeps at most its first 25 characters, so a
                        ' 30-character designation loses its last 5.
                        cm.Parameters.AddWithValue("@BranchManagerDesignation", Mid(txtDesignation.Text, 1, 25))
                        cm.Parameters.AddWithValue("@BranchAdd01", txtAdd01.Text)
                        cm.Parameters.AddWithValue("@BranchStreetCol", txtColonyName.Text)
                        cm.Parameters.AddWithValue("@BranchCity", txtCity.Text)
                        cm.Parameters.AddWithValue("@BranchPinCode", txtPinCode.Text)
                        cm.Parameters.AddWithValue("@BranchMobileNumber", txtMobileNo.Text)
                        cm.Parameters.AddWithValue("@BranchLandlineNumber", txtTelNo.Text)
                        ' Email keeps at most its first 40 characters; a "0" put in place of an
                        ' empty box passes unchanged.
                        cm.Parameters.AddWithValue("@BranchEmailid", Mid(txtEmailId.Text, 1, 40))
                        cm.Parameters.AddWithValue("@BranchFaxNumber", txtFaxNo.Text)
                        Try
                            cm.ExecuteNonQuery()
                        Catch ex As Exception
                            ' A failed insert closes the command, both connections and the reader
                            ' the same way as the update path, then returns with the boxes
                            ' unchanged.
                            cm.Dispose()
                            cn1.Close()
                            rdr.Close()
                            cn.Close()
                            MsgBox(ex.Message, MsgBoxStyle.Critical, strCompany)
                            Exit Sub
                        End Try
                        cm.Dispose()
                        cm = Nothing
                        cn1.Close()
                        cn1.Dispose()
                        cn1 = Nothing
                        MsgBox("Record Saved Successfully.....", MsgBoxStyle.Information, strCompany)
                        DataGridView1.Refresh()

                        ' This adapter gets its own new connection, which Fill opens and closes,
                        ' so the grid shows the table including the inserted row.
                        Dim cd9 As New OleDb.OleDbDataAdapter("SELECT * FROM BranchMaster ", New OleDbConnection(strConnAgent))
                        Dim ds9 As New DataSet
                        cd9.Fill(ds9, "Names")
                        DataGridView1.DataSource = ds9.Tables("Names")
                        DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)


                        cd9.Dispose()
                        ds9.Dispose()

                    End If
                    ' Closing cn also ends the reader left open by the existence check, on both
                    ' the update and insert paths.
                    cn.Close()
                    cn.Dispose()
                    cn = Nothing

                    DataGridView1.Visible = True
                    ' The grid is first narrowed to rows whose name starts with the saved name:
                    ' for "North" the length is 5, the query becomes SELECT * FROM BranchMaster
                    ' where left(Branchname,5) = ?, and "North" is bound to the marker.
                    Dim intlen As Integer = txtBranchName.Text.Length
                    Dim cn7 As OleDb.OleDbConnection
                    cn7 = New OleDbConnection(strConnAgent)
                    Dim rs3() As String = {"SELECT * FROM BranchMaster where left(Branchname,", intlen, ") = ?"}
                    Dim cmd As New OleDb.OleDbDataAdapter(String.Concat(rs3), cn7)
                    cmd.SelectCommand.Parameters.AddWithValue("@BranchName", txtBranchName.Text.ToString)
                    Dim ds3 As New DataSet
                    cmd.Fill(ds3, "Names")
                    Dim dv3 As DataView = ds3.Tables("Names").DefaultView
                    DataGridView1.DataSource = dv3.Table
                    DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

                    ' clear() runs after the name was read for the filter; setting Text in code
                    ' raises no KeyUp, so emptying the boxes does not refilter the grid.
                    clear()

                    DataGridView1.Refresh()
                    ds3.Dispose()
                    ds3 = Nothing
                    cn7.Close()
                    cn7.Dispose()
                    cn7 = Nothing

                    ' A final full-table load replaces the name-filtered rows, so after a save the
                    ' grid ends up showing every branch.
                    Dim cn79 As OleDb.OleDbConnection
                    cn79 = New OleDbConnection(strConnAgent)

                    Dim cd79 As New OleDb.OleDbDataAdapter("SELECT * FROM BranchMaster ", cn79)
                    Dim ds79 As New DataSet
                    cd79.Fill(ds79, "Names")
                    Dim dv79 As DataView = ds79.Tables("Names").DefaultView

                    DataGridView1.DataSource = dv79.Table

                    cmd.Dispose()
                    cd79.Dispose()
                    ds79.Dispose()
                    cn79.Close()
                    cn79.Dispose()
                    cn79 = Nothing

                    Exit Sub
                End If
            End If

        Else
            ' Reached only when the manager name is empty; code and branch name were already
            ' checked above.
            MsgBox("Name can't be Blank", MsgBoxStyle.Information, strCompany)
            Exit Sub


        End If
    End Sub

    ''' <summary>
    ''' Empties the twelve entry text boxes; the title and company combos keep their selection, so a
    ''' following save reuses them unless they are changed.
    ''' </summary>
    Private Sub clear()
        txtAdd01.Text = ""
        txtName.Text = ""
        txtPinCode.Text = ""
        txtBranchCode.Text = ""
        txtBranchName.Text = ""
        txtCity.Text = ""
        txtColonyName.Text = ""
        txtDesignation.Text = ""
        txtEmailId.Text = ""
        txtFaxNo.Text = ""
        txtMobileNo.Text = ""
        txtTelNo.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the grid's current row into the entry boxes so it can be edited and saved back, or
    ''' deleted.
    ''' </summary>
    Private Sub DataGridView1_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim folderFound As Boolean = False
        ' The boxes are emptied first. If reading a cell throws partway, the boxes set before the
        ' failure keep their values, the rest stay blank, and the Catch hides the error.
        clear()
        Try
            If DataGridView1.RowCount > 0 Then
                ' The column indexes follow the BranchMaster column order returned by SELECT *,
                ' and column 0 is never read. CurrentRow is used rather than e.RowIndex, so a
                ' header click refills from the current row. A DBNull cell fills its box with an
                ' empty string, and the other boxes are still filled.
                txtBranchCode.Text = Convert.ToString(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value)
                ComboBranchCompany.Text = Convert.ToString(DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value)
                txtBranchName.Text = Convert.ToString(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value)
                ComboNameTitle.Text = Convert.ToString(DataGridView1.Item(4, DataGridView1.CurrentRow.Index).Value)
                txtName.Text = Convert.ToString(DataGridView1.Item(5, DataGridView1.CurrentRow.Index).Value)
                txtDesignation.Text = Convert.ToString(DataGridView1.Item(6, DataGridView1.CurrentRow.Index).Value)
                txtAdd01.Text = Convert.ToString(DataGridView1.Item(7, DataGridView1.CurrentRow.Index).Value)
                txtColonyName.Text = Convert.ToString(DataGridView1.Item(8, DataGridView1.CurrentRow.Index).Value)
                txtCity.Text = Convert.ToString(DataGridView1.Item(9, DataGridView1.CurrentRow.Index).Value)
                txtPinCode.Text = Convert.ToString(DataGridView1.Item(10, DataGridView1.CurrentRow.Index).Value)
                txtMobileNo.Text = Convert.ToString(DataGridView1.Item(11, DataGridView1.CurrentRow.Index).Value)
                txtTelNo.Text = Convert.ToString(DataGridView1.Item(12, DataGridView1.CurrentRow.Index).Value)
                txtEmailId.Text = Convert.ToString(DataGridView1.Item(13, DataGridView1.CurrentRow.Index).Value)
                txtFaxNo.Text = Convert.ToString(DataGridView1.Item(14, DataGridView1.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            folderFound = True
        End Try
        folderFound = False
    End Sub

    Private Sub txtBranchCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBranchCode.KeyPress
        ' Only Enter, character 13, is acted on: from the code box focus moves to the title combo,
        ' and Handled keeps the key from reaching the box. Other keys pass through untouched.
        If e.KeyChar = Chr(13) Then
            If sender.name = "txtBranchCode" Then
                ComboNameTitle.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboNameTitle" Then
                ComboBranchCompany.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboBranchCompany" Then
                txtName.Focus()
                e.Handled = True
            ElseIf sender.name = "txtName" Then
                txtColonyName.Focus()
                e.Handled = True
            ElseIf sender.name = "txtColonyName" Then
                txtCity.Focus()
                e.Handled = True
            ElseIf sender.name = "txtCity" Then
                txtPinCode.Focus()
                e.Handled = True
            ElseIf sender.name = "txtPinCode" Then
                txtBranchName.Focus()
                e.Handled = True
            ElseIf sender.name = "txtBranchName" Then
                txtDesignation.Focus()
                e.Handled = True
            ElseIf sender.name = "txtDesignation" Then
                txtTelNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtTelNo" Then
                txtMobileNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtMobileNo" Then
                txtEmailId.Focus()
                e.Handled = True
            ElseIf sender.name = "txtEmailId" Then
                txtAdd01.Focus()
                e.Handled = True
            ElseIf sender.name = "txtAdd01" Then
                txtFaxNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtFaxNo" Then
                btnSave.Focus()
                e.Handled = True
            ElseIf sender.name = "btnSave" Then
                btnClear.Focus()
                e.Handled = True
            ElseIf sender.name = "btnClear" Then
                btnDelete.Focus()
                e.Handled = True
            ElseIf sender.name = "btnDelete" Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' After each key release in the code box, the grid is refiltered to rows whose code starts
    ''' with the text typed so far. The query length follows the text, so typing "B0" then "B01"
    ''' narrows from left(Branchcode,2) to left(Branchcode,3). Any exception is swallowed, so a
    ''' failed query leaves the grid on its earlier rows.
    ''' </summary>
    Private Sub txtBranchCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchCode.KeyUp
        Try
            DataGridView1.Visible = True
            Dim intlen As Integer = txtBranchCode.Text.Length
            Dim cn7 As OleDb.OleDbConnection
            cn7 = New OleDbConnection(strConnAgent)
            ' The length is spliced into the SQL as text, while the typed text itself goes through
            ' the marker; with an empty box the length is 0 and the empty string is bound.
            Dim rs3() As String = {"SELECT * FROM BranchMaster where left(Branchcode,", intlen, ") = ?"}
            Dim cmd As New OleDb.OleDbDataAdapter(String.Concat(rs3), cn7)
            cmd.SelectCommand.Parameters.AddWithValue("@BranchCode", txtBranchCode.Text.ToString)
            Dim ds3 As New DataSet
            cmd.Fill(ds3, "Names")
            Dim dv3 As DataView = ds3.Tables("Names").DefaultView
            DataGridView1.DataSource = dv3.Table
            DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)


            cmd.Dispose()
            ds3.Dispose()
            cn7.Close()
            cn7.Dispose()
            cn7 = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like the code search but on BranchName, so typing "Nor" asks for rows whose name
    ''' begins with those three characters; errors are swallowed the same way.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp
        Try
            DataGridView1.Visible = True
            Dim intlen As Integer = txtBranchName.Text.Length
            Dim cn7 As OleDb.OleDbConnection
            cn7 = New OleDbConnection(strConnAgent)
            Dim rs3() As String = {"SELECT * FROM BranchMaster where left(BranchName,", intlen, ") = ?"}
            Dim cmd As New OleDb.OleDbDataAdapter(String.Concat(rs3), cn7)
            cmd.SelectCommand.Parameters.AddWithValue("@BranchName", txtBranchName.Text.ToString)
            Dim ds3 As New DataSet
            cmd.Fill(ds3, "Names1")
            Dim dv3 As DataView = ds3.Tables("Names1").DefaultView
            DataGridView1.DataSource = dv3.Table
            DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)


            cmd.Dispose()
            ds3.Dispose()
            cn7.Close()
            cn7.Dispose()
            cn7 = Nothing

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Leave

    End Sub

    ''' <summary>
    ''' Lets through only the letters A to Z and a to z, space (32), backspace (8) and character
    ''' 127; any other character is marked handled so it never reaches the name box.
    ''' </summary>
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Dim boolDone As Boolean
        Dim boolDel As Boolean = False
        Dim boolOther As Boolean = False
        Dim boolLower As Boolean = False
        Dim boolUpper As Boolean = False
        Dim KeyAscii As Integer = Asc(e.KeyChar)

        ' Worked cases: "5" (53) matches none of the ranges, so boolOther becomes True and
        ' boolDone stays False; "a" (97) sets boolLower and leaves boolOther False; space or
        ' backspace skips this block with every flag False.
        If Not ((KeyAscii = 8) Or (KeyAscii = 32)) Then
            boolDel = (KeyAscii = 127)
            If Not boolDel Then
                boolUpper = ((KeyAscii >= 65) And (KeyAscii <= 90))
                If Not boolUpper Then
                    boolLower = ((KeyAscii >= 97) And (KeyAscii <= 122))
                    If Not boolLower Then
                        boolDone = False
                        boolOther = True
                    End If
                End If
            End If
        End If

        ' A key that left boolOther False, or character 127, enters here and ends with boolDone
        ' True; the inner resets only clear flags and do not change that outcome.
        If boolDel Or Not boolOther Then
            If boolDel Or Not boolLower Then
                If boolDel Or Not boolUpper Then boolDel = False
                boolUpper = False
            End If
            boolLower = False
            boolDone = True
        End If
        boolOther = False
        ' boolDone True lets the key through; False, from an unlisted character such as "5" or
        ' "-", suppresses it.
        If Not boolDone Then e.Handled = True Else e.Handled = False
    End Sub

    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave

    End Sub

    ''' <summary>
    ''' Lets only backspace (8) and the digits 0 to 9 (48 to 57) into the telephone box: "7" (55) is
    ''' accepted, while "-" (45) or a space (32) is suppressed.
    ''' </summary>
    Private Sub txtTelNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim boolDone As Boolean
        Const xsp As Integer = 8
        Const xs0 As Integer = 48
        Const xs9 As Integer = 57

        ' = binds tighter than Or, so this reads as backspace, or a code within the digit range.
        boolDone = (KeyAscii = xsp Or (KeyAscii >= xs0 And KeyAscii <= xs9))
        If Not boolDone Then e.handled = True Else e.handled = False

    End Sub
End Class
