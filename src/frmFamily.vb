' Maintains family records in the NewFamilyMaster table from one form. The grid lists every family
' ordered by name, clicking a row copies it into the edit fields, and Save either updates that
' family or inserts a new one, depending on whether its code already exists. Each database action
' opens its own OleDb connection from strConnAgent, and after a change the grid is refilled with
' the same fourteen-column select. The DuplicateBit field carries the answer of matchnames to
' btnSave_Click, and clear() resets the fields, proposes the next family code and refills the
' combo lists through additem. Delete also re-points the removed family's policies, and Docount
' shows the current number of families.
Imports Perfect_Agent_Plus.Common
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms.Application
Imports System.Drawing.Color
Public Class frmFamily
    ''' <summary>
    ''' Set by matchnames when a row with the entered family code exists. btnSave_Click calls
    ''' matchnames and then reads this flag to choose UPDATE over INSERT.
    ''' </summary>
    Dim DuplicateBit As Boolean
    ''' <summary>
    ''' Fills the four fixed combo lists and selects the first entry of each, so a fresh form shows
    ''' Mr., Male, Hindu and Married. It only appends items, so a caller that runs it again must
    ''' empty the lists first, as clear() does, or every entry would appear twice.
    ''' </summary>
    Private Sub additem()
        ComboNameTitle.Items.Add("Mr. ")
        ComboNameTitle.Items.Add("Mrs. ")
        ComboNameTitle.Items.Add("Miss. ")
        ComboNameTitle.SelectedIndex = 0

        ComboMF.Items.Add("Male")
        ComboMF.Items.Add("Female")
        ComboMF.SelectedIndex = 0

        ComboReligion.Items.Add("Hindu")
        ComboReligion.Items.Add("Sikh")
        ComboReligion.Items.Add("Jain")
        ComboReligion.Items.Add("Budhist")
        ComboReligion.Items.Add("Christian")
        ComboReligion.Items.Add("Muslim")
        ComboReligion.Items.Add("Parsi")
        ComboReligion.SelectedIndex = 0

        ComboMUM.Items.Add("Married")
        ComboMUM.Items.Add("Unmarried")
        ComboMUM.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reads the number of rows in NewFamilyMaster into txtFCount. The query always returns exactly
    ''' one row, so a single Read is enough, and an empty table gives 0. The column is looked up by
    ''' its alias; OleDbDataReader falls back to a case-insensitive name match, which is why the
    ''' lower-case spelling finds CountofFamilies.
    ''' </summary>
    Private Sub Docount()
        Dim SqlCmd As OleDbCommand
        Dim SqlCon As OleDbConnection
        Dim sqlRdr As OleDbDataReader

        Dim SqlStr As String

        SqlStr = "select count(*) as CountofFamilies from NewFamilyMaster"
        SqlCon = New OleDbConnection(strConnAgent)
        ' The connection was created on the line above, so it is still closed here and the test
        ' always opens it.
        If SqlCon.State = ConnectionState.Closed Then SqlCon.Open()

        SqlCmd = New OleDbCommand(SqlStr, SqlCon)
        sqlRdr = SqlCmd.ExecuteReader()

        sqlRdr.Read()
        txtFCount.Text = sqlRdr("countoffamilies")

        SqlCmd.Dispose()
        SqlCmd = Nothing
        SqlCon.Close()
        SqlCon.Dispose()
        SqlCon = Nothing

    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Call clear()
    End Sub

    ''' <summary>
    ''' Deletes the grid's current row and re-points its policies, then reloads the grid. An error
    ''' is shown in a message box, and clear() below runs in every case.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

                ' Answering No, or having an empty grid, skips all database work.
                If MsgBox("Want to Delete?", MsgBoxStyle.YesNo, strCompany) = MsgBoxResult.Yes Then
                    If DataGridView1.RowCount > 0 Then
                        Dim OleDbConn As OleDbConnection

                        Dim strDeleteStr As String
                        Dim SqlSel As String
                    Dim FNamevar As String

                    ' Column 0 of the grid's select list is FamilyCode, so the code of the row
                    ' holding the current cell becomes the key for both the delete and the policy
                    ' update. If no row is current, CurrentRow is Nothing and the resulting
                    ' exception ends in the message box.
                    FNamevar = Trim(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)


                    strDeleteStr = ""
                    strDeleteStr = "delete from  NewFamilyMaster " _
                    & " where FamilyCode =?"

                    OleDbConn = New OleDbConnection(strConnAgent)
                        OleDbConn.Open()
                        Dim cmd As OleDbCommand = New OleDbCommand(strDeleteStr, OleDbConn)
                        ' OleDb binds ? markers by position, not by name, so this single parameter
                        ' fills the one placeholder.
                        cmd.Parameters.AddWithValue("?", FNamevar)
                        cmd.ExecuteNonQuery()
                        ' Runs after the family row is gone and on its own connection, with no
                        ' transaction joining the two statements. If this update throws, the
                        ' family stays deleted while its policies keep the old code, and the grid
                        ' is not reloaded.
                        DeleteFromPolMaster(FNamevar)
                    DataGridView1.Refresh()

                    ' Reuses the connection still open from the delete to reload every family
                    ' ordered by name. These fourteen columns are the ones that the column indexes
                    ' elsewhere in the form rely on.
                    Dim oleDbDataAdapter1 As New OleDbDataAdapter("select FamilyCode,FamilyNameTitle,FamilyName,FamilyAdd1,FamilyAdd2,FamilyAdd3,FamilyPIN,FamilyMob,FamilyTel,FamilyFax,FamilyMarital,FamilyGender,FamilyReligion,FamilyEmail from NewFamilyMaster order by FamilyName", OleDbConn)
                        Dim DataSet1 As New DataSet()
                        oleDbDataAdapter1.Fill(DataSet1, "Names")
                        Dim DataView1 As DataView = DataSet1.Tables("Names").DefaultView
                        DataGridView1.DataSource = DataView1.Table()

                        OleDbConn.Close()
                        OleDbConn.Dispose()
                        OleDbConn = Nothing
                    DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                    oleDbDataAdapter1.Dispose()
                    DataSet1.Dispose()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strCompany)
        End Try
        Call clear()

    End Sub
    ''' <summary>
    ''' Reassigns rather than removes. Every NewPolicyMaster row whose CusFamilyCode equals Str1
    ''' gets the fixed code 'FA0', so the policies outlive the family row. When no policy carries
    ''' the code, zero rows change and no error is raised.
    ''' </summary>
    Private Sub DeleteFromPolMaster(ByVal Str1 As String)
        Dim OleDbConn As OleDbConnection


        Dim strDeleteStr As String

        strDeleteStr = ""
        strDeleteStr = "Update NewPolicyMaster set "
        strDeleteStr = strDeleteStr & " CusFamilyCode ='FA0'"

        strDeleteStr = strDeleteStr & " where CusFamilyCode =?"

        OleDbConn = New OleDbConnection(strConnAgent)
        OleDbConn.Open()
        Dim cmd As OleDbCommand = New OleDbCommand(strDeleteStr, OleDbConn)
        cmd.Parameters.AddWithValue("?", Str1)
        cmd.ExecuteNonQuery()
        OleDbConn.Close()
        OleDbConn.Dispose()
    End Sub

    ''' <summary>
    ''' Validates the required fields, fills blank optional fields with "0", and then asks
    ''' matchnames whether the code in txtFamilyCode exists, to run either an UPDATE keyed on that
    ''' code or an INSERT. SaveStatus and FailStatus decide the ending. A failed check leaves both
    ''' False and nothing more happens. The update path leaves SaveStatus False, so the form is
    ''' cleared and the count refreshed. The insert path sets SaveStatus True, which skips both. An
    ''' exception sets FailStatus, which refreshes the count.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim SaveStatus As Boolean = False
        Dim FailStatus As Boolean = False

        Try
                ' The checks run from gender down to city and stop at the first empty field, so
                ' each click shows at most one message. Email, phone, fax and PIN are not
                ' required.
                If ComboMF.Text = "" Then
                    MsgBox("Gender Not selected", MsgBoxStyle.Information, strCompany)
                    ComboMF.Focus()
                    ' Exit Try jumps past End Try with SaveStatus and FailStatus both still False.
                    ' The closing loop then exits at once, nothing is written or cleared, and
                    ' focus rests on the field to fill in.
                    Exit Try
                Else
                    If ComboMUM.Text = "" Then
                        MsgBox("Marital Status not selected", MsgBoxStyle.Information, strCompany)
                        ComboMUM.Focus()
                        Exit Try
                    Else
                        If ComboReligion.Text = "" Then
                            MsgBox("Religion not selected", MsgBoxStyle.Information, strCompany)
                            ComboReligion.Focus()
                            Exit Try
                        Else

                            If txtName.Text = "" Then
                                MsgBox("Name can't be Blank", MsgBoxStyle.Information, strCompany)
                                txtName.Focus()
                                Exit Try
                            Else
                                If txtAdd01.Text = "" Then
                                    MsgBox("Address can't be Blank", MsgBoxStyle.Information, strCompany)
                                    txtAdd01.Focus()
                                    Exit Try
                                Else
                                    If txtColonyName.Text = "" Then
                                        MsgBox("Colony Name/Street can't be Blank", MsgBoxStyle.Information, strCompany)
                                        txtColonyName.Focus()
                                        Exit Try
                                    Else
                                        If txtCity.Text = "" Then
                                            MsgBox("City can't be Blank", MsgBoxStyle.Information, strCompany)
                                            txtCity.Focus()
                                            Exit Try
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If


                ' Optional fields left blank are saved as the text "0", and the box itself is
                ' changed. After an insert, which does not clear the form, the user therefore sees
                ' 0 in each field that was empty.
                If txtPinCode.Text = "" Then
                txtPinCode.Text = "0"
            End If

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

            Dim strInsertStr As String
            strInsertStr = ""

            DuplicateBit = False
            Call matchnames()

            ' An existing code, as after clicking a grid row or after a first save of the same
            ' code, means the stored record is overwritten; otherwise a new row is inserted.
            If DuplicateBit = True Then

                ' The SET list runs title, name, three address fields, PIN, mobile, tel, fax,
                ' email, marital, gender, religion, and then the key. The AddWithValue calls below
                ' follow exactly this order because OleDb matches ? markers by position, so moving
                ' a column here without moving its parameter writes values into the wrong fields.
                strInsertStr = "Update NewFamilyMaster set "
                strInsertStr = strInsertStr & " FamilyNameTitle =?,"
                strInsertStr = strInsertStr & " FamilyName = ?,"
                strInsertStr = strInsertStr & " FamilyAdd1=?,"
                strInsertStr = strInsertStr & " FamilyAdd2=?,"
                strInsertStr = strInsertStr & " FamilyAdd3=?,"
                strInsertStr = strInsertStr & " FamilyPIN=?,"

                strInsertStr = strInsertStr & " FamilyMob=?,"
                strInsertStr = strInsertStr & " FamilyTel=?,"

                strInsertStr = strInsertStr & " FamilyFax=?,"
                strInsertStr = strInsertStr & " FamilyEmail=?,"

                strInsertStr = strInsertStr & " FamilyMarital=?,"
                strInsertStr = strInsertStr & " FamilyGender=?,"
                strInsertStr = strInsertStr & " FamilyReligion=?"


                strInsertStr = strInsertStr & " where FamilyCode =?"

                Dim OleDbConn1 As OleDbConnection
                OleDbConn1 = New OleDbConnection(strConnAgent)
                OleDbConn1.Open()
                Dim cmd As OleDbCommand = New OleDbCommand(strInsertStr, OleDbConn1)
                cmd.Parameters.AddWithValue("?", ComboNameTitle.Text)
                cmd.Parameters.AddWithValue("?", txtName.Text)
                cmd.Parameters.AddWithValue("?", txtAdd01.Text)
                cmd.Parameters.AddWithValue("?", txtColonyName.Text)
                cmd.Parameters.AddWithValue("?", txtCity.Text)
                cmd.Parameters.AddWithValue("?", txtPinCode.Text)
                cmd.Parameters.AddWithValue("?", txtMobileNo.Text)
                cmd.Parameters.AddWithValue("?", txtTelNo.Text)
                cmd.Parameters.AddWithValue("?", txtFaxNo.Text)
                cmd.Parameters.AddWithValue("?", txtEmailId.Text)
                cmd.Parameters.AddWithValue("?", ComboMUM.Text)
                cmd.Parameters.AddWithValue("?", ComboMF.Text)
                cmd.Parameters.AddWithValue("?", ComboReligion.Text)
                ' The fourteenth parameter fills the WHERE placeholder with the family code.
                cmd.Parameters.AddWithValue("?", txtFamilyCode.Text)
                cmd.ExecuteNonQuery()
                OleDbConn1.Close()
                OleDbConn1.Dispose()
                MsgBox("Record has been Updated Successfully...", MsgBoxStyle.Information)

                DataGridView1.Refresh()

                Dim OleDbConn As OleDbConnection
                OleDbConn = New OleDbConnection(strConnAgent)
                OleDbConn.Open()

                ' Reloads every family so the grid shows the changed row in name order. After the
                ' grid is rebound to the fresh table, the widths and header texts are set again
                ' below.
                Dim oleDbDataAdapter1 As New OleDbDataAdapter("select FamilyCode,FamilyNameTitle,FamilyName,FamilyAdd1,FamilyAdd2,FamilyAdd3,FamilyPIN,FamilyMob,FamilyTel,FamilyFax,FamilyMarital,FamilyGender,FamilyReligion,FamilyEmail from NewFamilyMaster order by FamilyName", OleDbConn)

                Dim DataSet1 As New DataSet()
                oleDbDataAdapter1.Fill(DataSet1, "Names")
                Dim DataView1 As DataView = DataSet1.Tables("Names").DefaultView
                DataGridView1.DataSource = DataView1.Table()
                OleDbConn.Close()
                OleDbConn.Dispose()
                OleDbConn = Nothing
                OleDbConn1.Close()
                OleDbConn1.Dispose()
                OleDbConn1 = Nothing
                DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                oleDbDataAdapter1.Dispose()
                DataSet1.Dispose()

                ' The indexes follow the select list: 0 FamilyCode, 1 the title, 2 FamilyName (150
                ' wide), 3 to 5 the three address fields, 6 to 9 PIN, mobile, tel and fax, 10 to
                ' 12 the marital, gender and religion columns, and 13 FamilyEmail. A change to the
                ' select must be mirrored here, in the other reload blocks and in
                ' DataGridView1_CellClick.
                DataGridView1.Columns(0).Width = 50
                DataGridView1.Columns(1).Width = 50
                DataGridView1.Columns(2).Width = 150
                DataGridView1.Columns(3).Width = 100
                DataGridView1.Columns(4).Width = 100
                DataGridView1.Columns(5).Width = 100
                DataGridView1.Columns(6).Width = 80
                DataGridView1.Columns(7).Width = 80
                DataGridView1.Columns(8).Width = 80
                DataGridView1.Columns(9).Width = 80
                DataGridView1.Columns(10).Width = 50
                DataGridView1.Columns(11).Width = 50
                DataGridView1.Columns(12).Width = 80
                DataGridView1.Columns(13).Width = 150


                DataGridView1.Columns(0).HeaderText = "Family Code"
                DataGridView1.Columns(1).HeaderText = "Title"
                DataGridView1.Columns(2).HeaderText = "Name"
                DataGridView1.Columns(3).HeaderText = "Address"
                DataGridView1.Columns(4).HeaderText = "Colony"
                DataGridView1.Columns(5).HeaderText = "City"
                DataGridView1.Columns(6).HeaderText = "Pin"
                DataGridView1.Columns(7).HeaderText = "Mobile"
                DataGridView1.Columns(8).HeaderText = "Tel"
                DataGridView1.Columns(9).HeaderText = "Fax"
                DataGridView1.Columns(10).HeaderText = "Gender"
                DataGridView1.Columns(11).HeaderText = "Religion"
                DataGridView1.Columns(12).HeaderText = "Marital"
                DataGridView1.Columns(13).HeaderText = "E-mail"
            Else

                ' The column order here is code, title, name, three address fields, PIN, mobile,
                ' tel, fax, marital, gender, religion, email. It differs from the UPDATE above,
                ' where email comes before marital, and the parameters below must keep this order.
                strInsertStr = "insert into NewFamilyMaster (FamilyCode, FamilyNameTitle, FamilyName, FamilyAdd1, FamilyAdd2, FamilyAdd3, FamilyPIN, FamilyMob," _
                & "FamilyTel, FamilyFax, FamilyMarital, FamilyGender, FamilyReligion, FamilyEmail"

                strInsertStr = strInsertStr & ") values ("

                ' Fourteen ? markers, one for each listed column.
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?,"
                strInsertStr = strInsertStr & "?)"

                Dim OleDbConn1 As OleDbConnection

                OleDbConn1 = New OleDbConnection(strConnAgent)
                OleDbConn1.Open()
                Dim cmd As OleDbCommand = New OleDbCommand(strInsertStr, OleDbConn1)
                ' The new row's key is whatever txtFamilyCode holds, normally the code that
                ' CountNextValue supplied on load or in clear().
                cmd.Parameters.AddWithValue("?", txtFamilyCode.Text)
                cmd.Parameters.AddWithValue("?", ComboNameTitle.Text)
                cmd.Parameters.AddWithValue("?", txtName.Text)
                cmd.Parameters.AddWithValue("?", txtAdd01.Text)
                cmd.Parameters.AddWithValue("?", txtColonyName.Text)
                cmd.Parameters.AddWithValue("?", txtCity.Text)
                cmd.Parameters.AddWithValue("?", txtPinCode.Text)
                cmd.Parameters.AddWithValue("?", txtMobileNo.Text)
                cmd.Parameters.AddWithValue("?", txtTelNo.Text)
                cmd.Parameters.AddWithValue("?", txtFaxNo.Text)
                cmd.Parameters.AddWithValue("?", ComboMUM.Text)
                cmd.Parameters.AddWithValue("?", ComboMF.Text)
                cmd.Parameters.AddWithValue("?", ComboReligion.Text)
                cmd.Parameters.AddWithValue("?", txtEmailId.Text)
                cmd.ExecuteNonQuery()

                OleDbConn1.Close()
                OleDbConn1.Dispose()

                MsgBox("Record has been Saved Successfully.. ", MsgBoxStyle.Information, strCompany)

                DataGridView1.Refresh()

                Dim OleDbConn As OleDbConnection
                OleDbConn = New OleDbConnection(strConnAgent)
                OleDbConn.Open()

                Dim oleDbDataAdapter1 As New OleDbDataAdapter("select FamilyCode,FamilyNameTitle,FamilyName,FamilyAdd1,FamilyAdd2,FamilyAdd3,FamilyPIN,FamilyMob,FamilyTel,FamilyFax,FamilyMarital,FamilyGender,FamilyReligion,FamilyEmail from NewFamilyMaster order by FamilyName", OleDbConn)

                Dim DataSet1 As New DataSet()
                oleDbDataAdapter1.Fill(DataSet1, "Names")
                Dim DataView1 As DataView = DataSet1.Tables("Names").DefaultView
                DataGridView1.DataSource = DataView1.Table()
                OleDbConn.Close()
                OleDbConn.Dispose()
                DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)


                oleDbDataAdapter1.Dispose()
                DataSet1.Dispose()

                DataGridView1.Columns(0).Width = 50
                DataGridView1.Columns(1).Width = 50
                DataGridView1.Columns(2).Width = 150
                DataGridView1.Columns(3).Width = 100
                DataGridView1.Columns(4).Width = 100
                DataGridView1.Columns(5).Width = 100
                DataGridView1.Columns(6).Width = 80
                DataGridView1.Columns(7).Width = 80
                DataGridView1.Columns(8).Width = 80
                DataGridView1.Columns(9).Width = 80
                DataGridView1.Columns(10).Width = 50
                DataGridView1.Columns(11).Width = 50
                DataGridView1.Columns(12).Width = 80
                DataGridView1.Columns(13).Width = 150


                DataGridView1.Columns(0).HeaderText = "Family Code"
                DataGridView1.Columns(1).HeaderText = "Title"
                DataGridView1.Columns(2).HeaderText = "Name"
                DataGridView1.Columns(3).HeaderText = "Address"
                DataGridView1.Columns(4).HeaderText = "Colony"
                DataGridView1.Columns(5).HeaderText = "City"
                DataGridView1.Columns(6).HeaderText = "Pin"
                DataGridView1.Columns(7).HeaderText = "Mobile"
                DataGridView1.Columns(8).HeaderText = "Tel"
                DataGridView1.Columns(9).HeaderText = "Fax"
                DataGridView1.Columns(10).HeaderText = "Gender"
                DataGridView1.Columns(11).HeaderText = "Religion"
                DataGridView1.Columns(12).HeaderText = "Marital"
                DataGridView1.Columns(13).HeaderText = "E-mail"


                ' The form is not cleared on this path. A second click on Save therefore finds
                ' this code through matchnames and updates the same row instead of inserting
                ' another.
                DuplicateBit = False
                SaveStatus = True
            End If


            ' Reached only after an update, since the insert path sets SaveStatus True, while
            ' failed checks and exceptions jump past this block.
            If SaveStatus = False Then
                If SaveStatus = False Then
                    Call clear()
                    ' Here FailStatus only tells the loop below to run Docount once; the update
                    ' itself succeeded.
                    FailStatus = True
                End If
            End If
        Catch ex As Exception
            ' The user is told why the family was not saved. An exception also sets FailStatus,
            ' so the count is refreshed even when the save failed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, strCompany)
            FailStatus = True
        End Try


        ' Runs Docount at most once. Tracing an update: SaveStatus is False and FailStatus True,
        ' so the Else branch refreshes the count and sets SaveStatus True; the loop repeats, and
        ' the first branch resets SaveStatus and exits. After an insert SaveStatus is True, and
        ' after a failed check FailStatus is False, so either case exits on the first pass without
        ' a refresh.
        Do
            If SaveStatus = True Or FailStatus = False Then
                SaveStatus = False
                Exit Do
            Else
                FailStatus = False
                Call Docount()
                SaveStatus = True
            End If
        Loop While SaveStatus = True

    End Sub
    ''' <summary>
    ''' Empties the edit fields, puts the next code from CountNextValue into txtFamilyCode and
    ''' rebuilds the four combo lists. The Items.Clear calls must come before additem, which only
    ''' appends. Because additem then selects each first entry, the combos end up showing Mr., Male,
    ''' Married and Hindu rather than the empty text set just above.
    ''' </summary>
    Private Sub clear()


        txtName.Text = ""
        txtAdd01.Text = ""
        txtColonyName.Text = ""
        txtCity.Text = ""
        txtPinCode.Text = ""

        txtMobileNo.Text = ""
        txtTelNo.Text = ""

        txtEmailId.Text = ""
        txtFaxNo.Text = ""
        txtFamilyCode.Text = CountNextValue("NewFamilyMaster")

        ComboMF.Text = ""
        ComboMUM.Text = ""

        ComboReligion.Text = ""


        ComboNameTitle.Items.Clear()
        ComboMF.Items.Clear()
        ComboMUM.Items.Clear()
        ComboReligion.Items.Clear()
        Call additem()

    End Sub

    ''' <summary>
    ''' Moves focus along a fixed Enter-key order chosen by the sender's Name: title, name, address,
    ''' colony, city, PIN, marital, gender, religion, mobile, tel, fax, email, Save, Clear, Delete.
    ''' Setting Handled stops the Enter key from also reaching the control. Keys other than Enter
    ''' are left alone.
    ''' </summary>
    Private Sub ComboNameTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboNameTitle.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' sender is typed Object, so .name is resolved by late binding at run time, and the
            ' comparison is against the exact Name string of each control.
            If sender.name = "ComboNameTitle" Then

                txtName.Focus()
                e.Handled = True
            ElseIf sender.name = "txtName" Then

                txtAdd01.Focus()
                e.Handled = True
            ElseIf sender.name = "txtAdd01" Then

                txtColonyName.Focus()
                e.Handled = True

            ElseIf sender.name = "txtColonyName" Then

                txtCity.Focus()
                e.Handled = True

            ElseIf sender.name = "txtCity" Then

                txtPinCode.Focus()
                e.Handled = True

            ElseIf sender.name = "txtPinCode" Then

                ComboMUM.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboMUM" Then

                ComboMF.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboMF" Then

                ComboReligion.Focus()
                e.Handled = True

            ElseIf sender.name = "ComboReligion" Then

                txtMobileNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtMobileNo" Then

                txtTelNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtTelNo" Then

                txtFaxNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtFaxNo" Then

                txtEmailId.Focus()
                e.Handled = True
            ElseIf sender.name = "txtEmailId" Then

                btnSave.Focus()
                e.Handled = True
            ElseIf sender.name = "btnSave" Then

                btnClear.Focus()
                e.Handled = True
            ElseIf sender.name = "btnClear" Then

                btnDelete.Focus()
                e.Handled = True
            ElseIf sender.name = " btnDelete" Then


                e.Handled = True
            End If

        End If
    End Sub


    ''' <summary>
    ''' Copies the clicked row into the edit fields so that Save will update it. clear() runs first
    ''' and proposes a new code, which the row's own code then overwrites, so matchnames later finds
    ''' the code and takes the update path. Values come from the current row rather than from
    ''' e.RowIndex. A DBNull cell becomes empty text through ToString, but a cell whose Value is
    ''' Nothing throws; the exception is swallowed and the later fields keep what clear() gave them.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim ErrorStatus As Boolean = False
        Call clear()
        Try
            txtFamilyCode.Text = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value.ToString
            ComboNameTitle.Text = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value.ToString
            txtName.Text = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value.ToString
            txtAdd01.Text = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value.ToString
            txtColonyName.Text = DataGridView1.Item(4, DataGridView1.CurrentRow.Index).Value.ToString
            txtCity.Text = DataGridView1.Item(5, DataGridView1.CurrentRow.Index).Value.ToString
            txtPinCode.Text = DataGridView1.Item(6, DataGridView1.CurrentRow.Index).Value.ToString
            txtMobileNo.Text = DataGridView1.Item(7, DataGridView1.CurrentRow.Index).Value.ToString
            txtTelNo.Text = DataGridView1.Item(8, DataGridView1.CurrentRow.Index).Value.ToString

            txtFaxNo.Text = DataGridView1.Item(9, DataGridView1.CurrentRow.Index).Value.ToString

            txtEmailId.Text = DataGridView1.Item(13, DataGridView1.CurrentRow.Index).Value.ToString

            ' In the select list, column 11 is FamilyGender, 10 FamilyMarital and 12
            ' FamilyReligion. The indexes here follow the select list, not the order of these
            ' statements.
            ComboMF.Text = DataGridView1.Item(11, DataGridView1.CurrentRow.Index).Value.ToString
            ComboMUM.Text = DataGridView1.Item(10, DataGridView1.CurrentRow.Index).Value.ToString
            ComboReligion.Text = DataGridView1.Item(12, DataGridView1.CurrentRow.Index).Value.ToString


        Catch ex As Exception
            ErrorStatus = True
        End Try
        ErrorStatus = False
    End Sub


    ''' <summary>
    ''' Positions the form, fills the combo lists, loads every family into the grid by name, formats
    ''' the fourteen columns, then shows the family count and proposes the next code. The
    ''' connections are handed to the adapters closed, so each Fill opens its connection and closes
    ''' it again. The later Close calls therefore find the connections already closed.
    ''' </summary>
    Private Sub frmFamily_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Left = 304
        Call u.FrmControlClear(Me)
        Call additem()
        Dim OleDbConn As OleDbConnection

        OleDbConn = New OleDbConnection(strConnAgent)

        Dim oleDbDataAdapter2 As New OleDbDataAdapter("SELECT * FROM titlenames", OleDbConn)
        Dim DataSet2 As New DataSet()
        oleDbDataAdapter2.Fill(DataSet2, "Titles")
        Dim DataView2 As DataView = DataSet2.Tables("Titles").DefaultView

        Dim oleDbConn1 As New OleDbConnection(strConnAgent)
        Dim oleDbDataAdapter1 As New OleDbDataAdapter("SELECT FamilyCode,FamilyNameTitle,FamilyName,FamilyAdd1,FamilyAdd2,FamilyAdd3,FamilyPIN,FamilyMob,FamilyTel,FamilyFax,FamilyMarital,FamilyGender,FamilyReligion,FamilyEmail FROM NewFamilyMaster order by FamilyName", oleDbConn1)
        Dim DataSet1 As New DataSet()
        oleDbDataAdapter1.Fill(DataSet1, "Names")
        Dim DataView1 As DataView = DataSet1.Tables("Names").DefaultView
        DataGridView1.DataSource = DataView1.Table()
        DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

        DataGridView1.Columns(0).Width = 50
        DataGridView1.Columns(1).Width = 50
        DataGridView1.Columns(2).Width = 150
        DataGridView1.Columns(3).Width = 100
        DataGridView1.Columns(4).Width = 100
        DataGridView1.Columns(5).Width = 100
        DataGridView1.Columns(6).Width = 80
        DataGridView1.Columns(7).Width = 80
        DataGridView1.Columns(8).Width = 80
        DataGridView1.Columns(9).Width = 80
        DataGridView1.Columns(10).Width = 50
        DataGridView1.Columns(11).Width = 50
        DataGridView1.Columns(12).Width = 80
        DataGridView1.Columns(13).Width = 150


        DataGridView1.Columns(0).HeaderText = "Family Code"
        DataGridView1.Columns(1).HeaderText = "Title"
        DataGridView1.Columns(2).HeaderText = "Name"
        DataGridView1.Columns(3).HeaderText = "Address"
        DataGridView1.Columns(4).HeaderText = "Colony"
        DataGridView1.Columns(5).HeaderText = "City"
        DataGridView1.Columns(6).HeaderText = "Pin"
        DataGridView1.Columns(7).HeaderText = "Mobile"
        DataGridView1.Columns(8).HeaderText = "Tel"
        DataGridView1.Columns(9).HeaderText = "Fax"
        DataGridView1.Columns(10).HeaderText = "Gender"
        DataGridView1.Columns(11).HeaderText = "Religion"
        DataGridView1.Columns(12).HeaderText = "Marital"
        DataGridView1.Columns(13).HeaderText = "E-mail"

        oleDbDataAdapter2.Dispose()
        DataSet2.Dispose()

        oleDbDataAdapter1.Dispose()
        DataSet1.Dispose()
        OleDbConn.Close()
        OleDbConn.Dispose()
        OleDbConn = Nothing


        oleDbConn1.Close()
        oleDbConn1.Dispose()
        oleDbConn1 = Nothing


        ' Runs after the grid is filled; Docount opens its own connection and writes the total
        ' into txtFCount.
        Call Docount()

        Dim familyName As String
        ' Uses the same CountNextValue call as clear(), so a freshly loaded form and a cleared
        ' form propose codes in the same way.
        familyName = CountNextValue("NewFamilyMaster")
        txtFamilyCode.Text = familyName

    End Sub

    ''' <summary>
    ''' Counts the NewFamilyMaster rows whose FamilyCode equals the trimmed text of txtFamilyCode,
    ''' and sets DuplicateBit when at least one exists. The reader is drained only to count the
    ''' rows, and one match is enough. Both branches of the final test act alike, so an empty code
    ''' box is treated like any other: DuplicateBit is True exactly when a row with that code
    ''' exists.
    ''' </summary>
    Private Sub matchnames()
        Dim CompaniesOleDbConn As OleDbConnection
        Dim CompaniesSelectSQL As OleDbCommand
        Dim CompanyDataReader As OleDbDataReader


        Dim CompaniesWhereSQL As String
        Dim RecCount As Integer = 0


        DuplicateBit = False

        CompaniesWhereSQL = "select FamilyCode from NewFamilyMaster where FamilyCode=?"

        CompaniesOleDbConn = New OleDbConnection(strConnAgent)
        If CompaniesOleDbConn.State = ConnectionState.Closed Then CompaniesOleDbConn.Open()

        CompaniesSelectSQL = New OleDbCommand(CompaniesWhereSQL, CompaniesOleDbConn)
        ' Trim means a code typed as " ABC " is looked up as "ABC".
        CompaniesSelectSQL.Parameters.AddWithValue("?", Trim(txtFamilyCode.Text))
        CompanyDataReader = CompaniesSelectSQL.ExecuteReader()

        While CompanyDataReader.Read()
            RecCount = RecCount + 1
        End While

        CompaniesSelectSQL.Dispose()
        CompaniesSelectSQL = Nothing
        CompaniesOleDbConn.Close()
        CompaniesOleDbConn.Dispose()
        CompaniesOleDbConn = Nothing

        If txtFamilyCode.Text = "" Then
            If RecCount > 0 Then
                DuplicateBit = True
                Exit Sub
            End If
        Else
            If RecCount > 0 Then
                DuplicateBit = True
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets through only the letters A to Z and a to z, backspace (8), space (32) and code 127; any
    ''' other key is marked handled and never reaches the box. Trace: 'k' (107) fails the upper test
    ''' and passes the lower test, InvalidBit stays False, AlphaBit becomes True and the key is
    ''' accepted. '7' (55) fails both tests, InvalidBit is set, AlphaBit stays False and the key is
    ''' dropped. Backspace and space skip the tests with InvalidBit False and are accepted.
    ''' </summary>
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Dim InvalidBit, AlphaBit, ControlBit As Boolean
        Dim UpperBit, LowerBit As Boolean
        Dim KeyPressed As Integer

        InvalidBit = False
        ControlBit = False
        AlphaBit = False
        UpperBit = False
        LowerBit = False

        KeyPressed = Asc(e.KeyChar)
            If KeyPressed = 8 Or KeyPressed = 32 Then
            Else
                ControlBit = KeyPressed = 127  'Ctr Key
                If ControlBit = False Then
                    UpperBit = KeyPressed >= 65 And KeyPressed <= 90
                    If UpperBit = False Then
                        LowerBit = KeyPressed >= 97 And KeyPressed <= 122
                        If LowerBit = False Then
                            AlphaBit = False
                            InvalidBit = True
                        End If
                    End If
                End If
            End If

            ' Only ControlBit and InvalidBit decide the outcome here; the flag resets inside this
            ' block do not affect AlphaBit.
            If ControlBit = True Or InvalidBit = False Then
                If ControlBit = True Or LowerBit = False Then
                    If ControlBit = True Or UpperBit = False Then
                        ControlBit = False
                    End If
                    UpperBit = False
                End If
                LowerBit = False
                AlphaBit = True
            End If
            InvalidBit = False

            If AlphaBit = False Then

                e.Handled = True
            Else
                e.Handled = False
            End If

    End Sub

    ''' <summary>
    ''' After each key release, the grid is filtered to families whose name starts with the first
    ''' character of txtName. Only the initial narrows the list, and later characters do not change
    ''' the filter. Any error in the filtered load is ignored. When the box is empty, the full list
    ''' is reloaded instead.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        txtName.CharacterCasing = CharacterCasing.Upper
        Try
            DataGridView1.Visible = True

            Dim textlen As Integer
            textlen = txtName.Text.Length

            Dim OleDbConn1 As New OleDbConnection(strConnAgent)
            Dim SQL1 As String
            SQL1 = "SELECT FamilyCode,FamilyNameTitle,FamilyName,FamilyAdd1,FamilyAdd2,FamilyAdd3,FamilyPIN,FamilyMob,FamilyTel,FamilyFax,FamilyMarital,FamilyGender,FamilyReligion,FamilyEmail FROM NewFamilyMaster where left(FamilyName,1) = ? order by FamilyName"
            Dim oleDbDataAdapter1 As New OleDbDataAdapter(SQL1, OleDbConn1)
            ' Mid(text, 1, 1) gives the first character, or an empty string when the box is empty.
            ' In that case the filter matches no name of one or more characters, and the block
            ' below reloads everything.
            oleDbDataAdapter1.SelectCommand.Parameters.AddWithValue("?", Mid(txtName.Text, 1, 1))
            Dim DataSet1 As New DataSet()
            oleDbDataAdapter1.Fill(DataSet1, "Names")
            Dim DataView1 As DataView = DataSet1.Tables("Names").DefaultView
            DataGridView1.DataSource = DataView1.Table()
            DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)


            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Width = 50
            DataGridView1.Columns(2).Width = 150
            DataGridView1.Columns(3).Width = 100
            DataGridView1.Columns(4).Width = 100
            DataGridView1.Columns(5).Width = 100
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Width = 80
            DataGridView1.Columns(8).Width = 80
            DataGridView1.Columns(9).Width = 80
            DataGridView1.Columns(10).Width = 50
            DataGridView1.Columns(11).Width = 50
            DataGridView1.Columns(12).Width = 80
            DataGridView1.Columns(13).Width = 150

            DataGridView1.Columns(0).HeaderText = "Family Code"
            DataGridView1.Columns(1).HeaderText = "Title"
            DataGridView1.Columns(2).HeaderText = "Name"
            DataGridView1.Columns(3).HeaderText = "Address"
            DataGridView1.Columns(4).HeaderText = "Colony"
            DataGridView1.Columns(5).HeaderText = "City"
            DataGridView1.Columns(6).HeaderText = "Pin"
            DataGridView1.Columns(7).HeaderText = "Mobile"
            DataGridView1.Columns(8).HeaderText = "Tel"
            DataGridView1.Columns(9).HeaderText = "Fax"
            DataGridView1.Columns(10).HeaderText = "Gender"
            DataGridView1.Columns(11).HeaderText = "Religion"
            DataGridView1.Columns(12).HeaderText = "Marital"
            DataGridView1.Columns(13).HeaderText = "E-mail"
            oleDbDataAdapter1.Dispose()
            DataSet1.Dispose()
            OleDbConn1.Close()
            OleDbConn1.Dispose()
            OleDbConn1 = Nothing
        Catch ex As Exception
        End Try

        ' This full reload rebinds the grid without setting the widths or header texts again.
        If txtName.Text = "" Then

            DataGridView1.Refresh()
            Dim OleDbConn As OleDbConnection
            OleDbConn = New OleDbConnection(strConnAgent)
            Dim oleDbDataAdapter1 As New OleDbDataAdapter("select FamilyCode,FamilyNameTitle,FamilyName,FamilyAdd1,FamilyAdd2,FamilyAdd3,FamilyPIN,FamilyMob,FamilyTel,FamilyFax,FamilyMarital,FamilyGender,FamilyReligion,FamilyEmail from NewFamilyMaster order by FamilyName", OleDbConn)
            Dim DataSet1 As New DataSet()
            oleDbDataAdapter1.Fill(DataSet1, "Names")
            Dim DataView1 As DataView = DataSet1.Tables("Names").DefaultView
            DataGridView1.DataSource = DataView1.Table()
            OleDbConn.Close()
            OleDbConn.Dispose()
            OleDbConn = Nothing
            DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
            oleDbDataAdapter1.Dispose()
            DataSet1.Dispose()


        End If
    End Sub

    ''' <summary>
    ''' Switches the box to lower-case entry after the first key release, so letters typed from then
    ''' on arrive in lower case.
    ''' </summary>
    Private Sub txtEmailId_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmailId.KeyUp
        txtEmailId.CharacterCasing = CharacterCasing.Lower

    End Sub

    ''' <summary>
    ''' Accepts backspace (8) and the digits 0 to 9 (codes 48 to 57) and drops every other key. For
    ''' example, '5' (53) is typed while '-' (45) or a space (32) is not.
    ''' </summary>
    Private Sub txtPinCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPinCode.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else

            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then

                e.Handled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter as the PIN box, so the mobile number takes no spaces, plus
    ''' signs or dashes.
    ''' </summary>
    Private Sub txtMobileNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobileNo.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else

            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then

                e.Handled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter; a telephone number typed with separators, such as "12-34",
    ''' loses the dash as it is entered.
    ''' </summary>
    Private Sub txtTelNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else

            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then

                e.Handled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter for the fax box. Together with the "0" default in
    ''' btnSave_Click, the box holds either digits or "0" when saved.
    ''' </summary>
    Private Sub txtFaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else

            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then

                e.Handled = True

            End If
        End If
    End Sub


End Class
