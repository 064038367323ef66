''' <summary>
''' Keeps agency records in the AgencyMaster table through a form. A grid shows up to 20 rows, and a
''' click copies the current row into the edit fields. Save either updates the row whose AgencyCode
''' matches or, while fewer than 20 rows exist, inserts a new one and seeds a matching WebRro row
''' through StatusUpdate. Load, delete, save and the name search each rebuild the grid from the same
''' 15-column select list, then rename and hide columns by index, so that column order is shared
''' with CellClick and must not change. Save first stores TextBox1's text in NewSecontString through
''' GoWays, and key handlers keep the numeric boxes to digits and force upper case on several text
''' boxes.
''' </summary>
Public Class AgentMaster
    Private Sub AgentMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing only hides Panel1 on the Main form; no record state is saved or reset here.
        Main.Panel1.Visible = False
    End Sub
    ''' <summary>
    ''' Enter acts as Tab; Load sets KeyPreview, so the form receives the key first.
    ''' </summary>
    Private Sub AgentMaster_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' e.Handled is left False, so the focused control still gets the Enter key after the TAB
        ' keystroke is queued.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim airtel As Boolean = False
        ' Any exception while copying, such as CurrentRow being Nothing, is swallowed, so the
        ' fields can end up partly showing the new row and partly the previous one.
        Try
            ' An empty grid skips the copy and leaves the fields as they were.
            If DataGridView1.RowCount > 0 Then
                ' The current row is read by fixed column index in the select order, not by
                ' e.RowIndex. A DBNull cell is copied as an empty string.
                txtAgencyCode.Text = Convert.ToString(DataGridView1(0, DataGridView1.CurrentRow.Index).Value)
                txtName.Text = Convert.ToString(DataGridView1(1, DataGridView1.CurrentRow.Index).Value)
                ' Index 2 is AgencyStreetCol (aliased add01) and goes to the colony box, while
                ' index 3 is AgencyAdd01 (aliased add02) and goes to the address box; the aliases
                ' do not line up with the target boxes.
                txtColonyName.Text = Convert.ToString(DataGridView1(2, DataGridView1.CurrentRow.Index).Value)
                txtAdd01.Text = Convert.ToString(DataGridView1(3, DataGridView1.CurrentRow.Index).Value)
                txtCity.Text = Convert.ToString(DataGridView1(4, DataGridView1.CurrentRow.Index).Value)
                txtPinCode.Text = Convert.ToString(DataGridView1(5, DataGridView1.CurrentRow.Index).Value)
                ' Index 6 holds AgencyReligion, shown in the grid as Designation, and index 7
                ' holds AgencyMU, the married/unmarried value.
                ComboReligion.Text = Convert.ToString(DataGridView1(6, DataGridView1.CurrentRow.Index).Value)
                ComboMUM.Text = Convert.ToString(DataGridView1(7, DataGridView1.CurrentRow.Index).Value)
                txtMobileNo.Text = Convert.ToString(DataGridView1(8, DataGridView1.CurrentRow.Index).Value)
                ' Index 8 is AgencyMobileNumber and goes to the mobile box; index 9 is
                ' AgencyLandlIneNumber, aliased mobile_Number, and goes to the telephone box.
                txtTelNo.Text = Convert.ToString(DataGridView1(9, DataGridView1.CurrentRow.Index).Value)
                txtEmailId.Text = Convert.ToString(DataGridView1(10, DataGridView1.CurrentRow.Index).Value)
                txtFaxNo.Text = Convert.ToString(DataGridView1(11, DataGridView1.CurrentRow.Index).Value)
                ' Index 12 is AgencyMF and index 13 is AgencyNameTitle; Save writes the two portal
                ' boxes back into those same columns.
                txtLicPortalID.Text = Convert.ToString(DataGridView1(12, DataGridView1.CurrentRow.Index).Value)
                txtLicPortalPwd.Text = Convert.ToString(DataGridView1(13, DataGridView1.CurrentRow.Index).Value)
                ' The value is fitted into the mask 00/00/0000: eight digit slots with the
                ' slashes as literals.
                txtDOB.Text = Convert.ToString(DataGridView1(14, DataGridView1.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            airtel = True
        End Try
        airtel = False
    End Sub

    Private Sub AgentMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        u.FrmControlClear(Me)
        ' clear also refills both combos through additem; without this call the combos would start
        ' with no items.
        clear()
        Dim OleDb1 As New OleDb.OleDbConnection(u.strConnAgent)

        Dim Ds1 As DataSet
        ' TOP 20 ordered by AgencySerial matches the 20-row limit that Save enforces on insert.
        ' The position of each field in this select list is what the renames, the hidden columns
        ' and CellClick's indices refer to.
        Dim Da1 As New OleDb.OleDbDataAdapter("SELECT top 20 AgencyCode, AgencyName as name, AgencyStreetCol as add01, AgencyAdd01 as add02, AgencyCity as city, AgencyPinCode as pincode, AgencyReligion as Designation, AgencyMU as maritalstatus, AgencyMobileNumber, AgencyLandlIneNumber as mobile_Number, AgencyEmailid as EmailId, AgencyFaxNumber as FaxNumber, AgencyMF as LICPortalID, AgencyNameTitle as LICPortalPWD, agtdob as AgentDOB FROM AgencyMaster order by AgencySerial", OleDb1)

        Ds1 = New DataSet()
        ' Fill opens the closed connection itself and closes it again after reading, so no Open
        ' call is needed before it.
        Da1.Fill(Ds1, "Names")
        ' Only columns 0, 1, 6, 8, 12, 13 and 14 get readable headers; the rest keep their SQL
        ' aliases and are hidden below.
        Ds1.Tables("Names").Columns(0).ColumnName = "Agency Code"
        Ds1.Tables("Names").Columns(1).ColumnName = "Name"
        Ds1.Tables("Names").Columns(6).ColumnName = "Designation"
        Ds1.Tables("Names").Columns(8).ColumnName = "Mobile Number"
        Ds1.Tables("Names").Columns(12).ColumnName = "Portal ID"
        Ds1.Tables("Names").Columns(13).ColumnName = "Portal Password"
        Ds1.Tables("Names").Columns(14).ColumnName = "DOB"

        Dim DV1 As DataView
        DV1 = Ds1.Tables("Names").DefaultView
        DataGridView1.DataSource = DV1.Table

        ''Autmatically adjust the cell size when cell content changes
        DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
        ' Column 13 is the portal password. After these lines the grid shows Agency Code, Name,
        ' Designation, Mobile Number, Portal ID and DOB.
        DataGridView1.Columns(13).Visible = False

        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(9).Visible = False
        DataGridView1.Columns(10).Visible = False
        DataGridView1.Columns(11).Visible = False

        ' The grid keeps its reference to the filled table, so the rows stay on screen after the
        ' adapter, data set and connection are released.
        Da1.Dispose()
        Da1 = Nothing
        Ds1.Dispose()
        Ds1 = Nothing
        OleDb1.Close()
        OleDb1.Dispose()
        OleDb1 = Nothing
    End Sub
    Private Sub additem()
        ' The designation list is fixed in code; a value saved from outside this list still loads
        ' into the combo's Text from the grid.
        ComboReligion.Items.Add("Senior Business Associate")
        ComboReligion.Items.Add("Development Officer")
        ComboReligion.Items.Add("Chief Life Insurance Advisor")
        ComboReligion.Items.Add("Senior Insurance Advisor")
        ComboReligion.Items.Add("Insurance Advisor")
        ComboReligion.Items.Add("Senior Insurance Advisor,MDRT")
        ComboReligion.Items.Add("Chief Life Insurance Advisor,MDRT")
        ComboReligion.Items.Add("Senior Insurance Advisor,MDRT")
        ' Selecting index 0 means neither combo is blank after clear, so Save's blank checks on
        ' them pass unless the user empties the text.
        ComboReligion.SelectedIndex = 0
        ComboMUM.Items.Add("Married")
        ComboMUM.Items.Add("Unmarried")
        ComboMUM.SelectedIndex = 0
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click 'clear button
        clear()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click 'delete button
        ' With no rows there is no current row to read, so delete and reload are both skipped.
        If DataGridView1.RowCount > 0 Then
            ' The grid reload further down runs whether the answer is Yes or No.
            If MsgBox("Do you want to delete record ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, u.strCompany) = MsgBoxResult.Yes Then
                Dim rostr As String
                Dim cmd As OleDb.OleDbCommand
                ' The code is read from column 0 of the grid's current row, the same row CellClick
                ' copied into the fields.
                rostr = DataGridView1(0, DataGridView1.CurrentRow.Index).Value
                Dim OleDbConn As New OleDb.OleDbConnection(u.strConnAgent)
                OleDbConn.Open()
                ' OleDb binds ? placeholders by position, so the parameter name given below is
                ' only a label.
                cmd = New OleDb.OleDbCommand("delete from AgencyMaster where AgencyCode=?", OleDbConn)
                cmd.Parameters.AddWithValue("@AgencyCode", rostr)
                ' Every row whose AgencyCode equals that code is removed.
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                OleDbConn.Close()
                OleDbConn.Dispose()
                OleDbConn = Nothing

                MsgBox("Delete Record Successfully.......", MsgBoxStyle.Information, u.strCompany)
                ' Refresh only repaints the grid; the deleted row disappears through the full
                ' reload that follows.
                DataGridView1.Refresh()
            End If

            ' Same query, renames and hidden columns as Load, so the grid keeps the column layout
            ' CellClick relies on.
            Dim OleDb1 As New OleDb.OleDbConnection(u.strConnAgent)

            Dim Ds1 As DataSet
            Dim Da1 As New OleDb.OleDbDataAdapter("SELECT top 20 AgencyCode, AgencyName as name, AgencyStreetCol as add01, AgencyAdd01 as add02, AgencyCity as city, AgencyPinCode as pincode, AgencyReligion as Designation, AgencyMU as maritalstatus, AgencyMobileNumber, AgencyLandlIneNumber as mobile_Number, AgencyEmailid as EmailId, AgencyFaxNumber as FaxNumber, AgencyMF as LICPortalID, AgencyNameTitle as LICPortalPWD, agtdob as AgentDOB FROM AgencyMaster order by AgencySerial", OleDb1)

            Ds1 = New DataSet()
            Da1.Fill(Ds1, "Names")
            Ds1.Tables("Names").Columns(0).ColumnName = "Agency Code"
            Ds1.Tables("Names").Columns(1).ColumnName = "Name"
            Ds1.Tables("Names").Columns(6).ColumnName = "Designation"
            Ds1.Tables("Names").Columns(8).ColumnName = "Mobile Number"
            Ds1.Tables("Names").Columns(12).ColumnName = "Portal ID"
            Ds1.Tables("Names").Columns(13).ColumnName = "Portal Password"
            Ds1.Tables("Names").Columns(14).ColumnName = "DOB"

            Dim DV1 As DataView
            DV1 = Ds1.Tables("Names").DefaultView
            DataGridView1.DataSource = DV1.Table
            'Autmatically adjust the cell size when cell content changes
            DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
            DataGridView1.Columns(13).Visible = False
            DataGridView1.Columns(2).Visible = False
            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView1.Columns(5).Visible = False
            DataGridView1.Columns(7).Visible = False
            DataGridView1.Columns(9).Visible = False
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False

            Da1.Dispose()
            Da1 = Nothing
            Ds1.Dispose()
            Ds1 = Nothing
            OleDb1.Close()
            OleDb1.Dispose()
            OleDb1 = Nothing
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click 'save button
        ' GoWays runs before any check, so TextBox1's value is stored even when the save is then
        ' rejected.
        GoWays()
        Dim failed As Boolean = False
        ' Checks run in this order; the first blank field shows its message and ends the save with
        ' nothing written.
        If txtAgencyCode.Text = "" Then
            MsgBox("Agency Code should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        If ComboMUM.Text = "" Then
            MsgBox("Material Status should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        If ComboReligion.Text = "" Then
            MsgBox("Religion should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        If txtName.Text = "" Then
            MsgBox("Name should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        If txtAdd01.Text = "" Then
            MsgBox("Address should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        If txtColonyName.Text = "" Then
            MsgBox("Colony Name should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        If txtCity.Text = "" Then
            MsgBox("City should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        If txtPinCode.Text = "" Then
            MsgBox("Pin Code should not blank.", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        ' IsNumeric accepts any text VB can read as a number, for example 12.5, while the box's
        ' KeyPress filter keeps typed input to digits.
        If IsNumeric(txtPinCode.Text) = True Then
        Else
            MsgBox("Pin code not Numeric", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        ' A blank mobile number is allowed; only a non-blank one must be numeric.
        Dim xapix As Boolean = False
        If Not txtMobileNo.Text = "" Then
            xapix = Not IsNumeric(txtMobileNo.Text)
        End If
        If xapix Then
            MsgBox("Mobile Number not Numeric", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If

        ' Blank optional boxes are set to "0" on the form itself, so after a refused insert they
        ' keep showing 0 until cleared.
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

        Dim sql, ScqlU1 As String
        sql = ""
        ' The AgencyCode match decides the branch: a matching row means update, none means insert.
        ' This reader stays open through both branches.
        sql = "Select * from Agencymaster where Agencycode = ? order by agencyname"

        Dim OleDbConn As New OleDb.OleDbConnection(u.strConnAgent)
        OleDbConn.Open()
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, OleDbConn)
        cmd.Parameters.AddWithValue("@AgencyCode", txtAgencyCode.Text)
        Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader()
        ' Only the existence check comes from this reader; no column of the found row is read.
        If reader.HasRows = True Then
            ' Sixteen positional placeholders: fifteen SET values, then the WHERE code. The
            ' AddWithValue calls below must follow exactly this order.
            ScqlU1 = "Update AgencyMaster set "
            ' AgencyMF receives the portal ID and AgencyNameTitle the portal password, matching
            ' the columns CellClick reads them from.
            ScqlU1 = ScqlU1 & " AgencyMF =?,"
            ScqlU1 = ScqlU1 & " AgencyCode =?,"
            ScqlU1 = ScqlU1 & " AgencyNameTitle = ?,"
            ScqlU1 = ScqlU1 & " AgencyReligion = ?,"
            ScqlU1 = ScqlU1 & " AgencyName=?,"
            ScqlU1 = ScqlU1 & " AgencyAdd01=?,"
            ScqlU1 = ScqlU1 & " AgencyStreetCol=?,"
            ScqlU1 = ScqlU1 & " AgencyCity=?,"
            ScqlU1 = ScqlU1 & " AgencyPinCode=?,"
            ScqlU1 = ScqlU1 & " AgencyMobileNumber=?,"
            ScqlU1 = ScqlU1 & " AgencyLandLineNumber=?,"
            ScqlU1 = ScqlU1 & " AgencyEmailid=?,"
            ScqlU1 = ScqlU1 & " agtdob=?,"
            ScqlU1 = ScqlU1 & " AgencyFaxNumber=?,"
            ScqlU1 = ScqlU1 & " AgencyMU=?"
            ' Because the SET code and the WHERE code both come from txtAgencyCode, the update
            ' rewrites the code with the same value and cannot rename a record.
            ScqlU1 = ScqlU1 & " where AgencyCode =?"
            ' The update runs on a separate connection from the one that holds the open reader.
            Dim OleDB2 As New OleDb.OleDbConnection(u.strConnAgent)
            OleDB2.Open()
            Dim cmdIns4 As OleDb.OleDbCommand = New OleDb.OleDbCommand(ScqlU1, OleDB2)
            cmdIns4.Parameters.AddWithValue("@AgencyMF", txtLicPortalID.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyCode", txtAgencyCode.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyNameTitle", txtLicPortalPwd.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyReligion", ComboReligion.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyName", txtName.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyAdd01", txtAdd01.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyStreetCol", txtColonyName.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyCity", txtCity.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyPinCode", txtPinCode.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyMobileNumber", txtMobileNo.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyLandLineNumber", txtTelNo.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyEmailid", txtEmailId.Text)
            ' DOB is passed as the box's text string, not as a parsed date.
            cmdIns4.Parameters.AddWithValue("@agtdob", txtDOB.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyFaxNumber", txtFaxNo.Text)
            cmdIns4.Parameters.AddWithValue("@AgencyMU", ComboMUM.Text)
            ' The 16th value fills the WHERE placeholder.
            cmdIns4.Parameters.AddWithValue("@WhereAgencyCode", txtAgencyCode.Text)
            cmdIns4.ExecuteNonQuery()
            OleDB2.Close()

            OleDB2.Dispose()
            OleDB2 = Nothing
            MsgBox("Record Updated Successfully..", MsgBoxStyle.Information, u.strCompany)
        Else
            ' Reached only for a code not yet present; the row count decides whether a new agency
            ' may be added.
            Dim cmd3 As OleDb.OleDbCommand = New OleDb.OleDbCommand("select count(*) as NoOfAgency from agencymaster", OleDbConn)
            Dim reader4 As OleDb.OleDbDataReader = cmd3.ExecuteReader()
            reader4.Read()
            ' At 20 or more rows the insert is refused. For example, 19 rows lets this insert make
            ' 20, and the next new code sees 20 and sets failed.
            If reader4("NoOfAgency") >= 20 Then
                ' On the refused path the reader is closed here, because the success-path close
                ' below is skipped.
                reader4.Close()
                failed = True
            End If
            If Not failed Then
                ' The insert's column order differs from the update's; the fifteen parameters
                ' below follow this insert list, not the update list.
                sql = "insert into AgencyMaster (AgencyCode,AgencyMF,AgencyNameTitle,AgencyReligion,AgencyName, AgencyAdd01,"
                sql = sql & "AgencyStreetCol, AgencyCity, AgencyPinCode, AgencyMobileNumber, AgencyLandlIneNumber,"
                sql = sql & "AgencyEmailid,agtdob, AgencyFaxNumber, AgencyMU ) values ("
                sql = sql & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                Dim OleDBIns As New OleDb.OleDbConnection(u.strConnAgent)
                OleDBIns.Open()
                Dim cmdIns2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, OleDBIns)
                cmdIns2.Parameters.AddWithValue("@AgencyCode", txtAgencyCode.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyMF", txtLicPortalID.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyNameTitle", txtLicPortalPwd.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyReligion", ComboReligion.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyName", txtName.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyAdd01", txtAdd01.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyStreetCol", txtColonyName.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyCity", txtCity.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyPinCode", txtPinCode.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyMobileNumber", txtMobileNo.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyLandlIneNumber", txtTelNo.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyEmailid", txtEmailId.Text)
                cmdIns2.Parameters.AddWithValue("@agtdob", txtDOB.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyFaxNumber", txtFaxNo.Text)
                cmdIns2.Parameters.AddWithValue("@AgencyMU", ComboMUM.Text)
                cmdIns2.ExecuteNonQuery()
                OleDBIns.Close()

                OleDBIns.Dispose()
                OleDBIns = Nothing
                ' WebRro gets its row only when an agency is newly inserted; updates to an
                ' existing agency do not touch WebRro.
                StatusUpdate("", "", "", "NewRecord")
                MsgBox("Record Inserted Successfully..", MsgBoxStyle.Information, u.strCompany)
                reader4.Close()
                reader4 = Nothing
                cmd3.Dispose()
                cmd3 = Nothing
            End If
        End If
        ' failed is set only by the 20-row limit, so both a successful update and a successful
        ' insert take this path.
        If Not failed Then
            OleDbConn.Close()

            OleDbConn.Dispose()
            OleDbConn = Nothing
            ' Same reload as Load, so a new or changed record shows at once in the 20-row grid.
            DataGridView1.Visible = True
            Dim length As Integer = txtName.Text.Length
            Dim OleDb1 As New OleDb.OleDbConnection(u.strConnAgent)
            Dim Ds1 As DataSet
            Dim Da1 As New OleDb.OleDbDataAdapter("SELECT top 20 AgencyCode, AgencyName as name, AgencyStreetCol as add01, AgencyAdd01 as add02, AgencyCity as city, AgencyPinCode as pincode, AgencyReligion as Designation, AgencyMU as maritalstatus, AgencyMobileNumber, AgencyLandlIneNumber as mobile_Number, AgencyEmailid as EmailId, AgencyFaxNumber as FaxNumber, AgencyMF as LICPortalID, AgencyNameTitle as LICPortalPWD, agtdob as AgentDOB FROM AgencyMaster order by AgencySerial", OleDb1)

            Ds1 = New DataSet()
            Da1.Fill(Ds1, "Names")
            Ds1.Tables("Names").Columns(0).ColumnName = "Agency Code"
            Ds1.Tables("Names").Columns(1).ColumnName = "Name"
            Ds1.Tables("Names").Columns(6).ColumnName = "Designation"
            Ds1.Tables("Names").Columns(8).ColumnName = "Mobile Number"

            Ds1.Tables("Names").Columns(12).ColumnName = "Portal ID"
            Ds1.Tables("Names").Columns(13).ColumnName = "Portal Password"
            Ds1.Tables("Names").Columns(14).ColumnName = "DOB"

            Dim DV1 As DataView
            DV1 = Ds1.Tables("Names").DefaultView
            DataGridView1.DataSource = DV1.Table
            DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

            DataGridView1.Columns(2).Visible = False
            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView1.Columns(5).Visible = False
            DataGridView1.Columns(7).Visible = False
            DataGridView1.Columns(9).Visible = False
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False
            DataGridView1.Columns(13).Visible = False
            ' clear runs after the rebind, so the fields, including any "0" filled in above, are
            ' empty for the next entry.
            clear()
            Da1.Dispose()
            Da1 = Nothing
            Ds1.Dispose()
            Ds1 = Nothing
            OleDb1.Close()
            OleDb1.Dispose()
            OleDb1 = Nothing
        Else
            reader.Close()
            OleDbConn.Close()
            OleDbConn.Dispose()
            MsgBox("You Can only Manage 20 Agencies", MsgBoxStyle.Information, u.strCompany)
        End If
    End Sub

    ''' <summary>
    ''' Empties the text fields and refills both combos, which puts each back on its first item.
    ''' TextBox1 is not cleared here.
    ''' </summary>
    Private Sub clear()
        ' Every edit box is emptied, including the masked DOB box.
        txtAdd01.Text = ""
        txtAgencyCode.Text = ""
        txtCity.Text = ""
        txtColonyName.Text = ""
        txtEmailId.Text = ""
        txtFaxNo.Text = ""
        txtMobileNo.Text = ""
        txtName.Text = ""
        txtPinCode.Text = ""
        txtTelNo.Text = ""
        txtLicPortalID.Text = ""
        txtLicPortalPwd.Text = ""
        txtDOB.Text = ""

        ' The combos are emptied before additem refills them; otherwise each clear would append a
        ' second copy of every item.
        ComboMUM.Items.Clear()
        ComboReligion.Items.Clear()
        additem()
    End Sub

    Private Sub txtAgencyCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAgencyCode.KeyPress
        ' Chr(13) is the Enter character.
        If e.KeyChar = Chr(13) Then
            ' Enter in the code box moves focus to the name box and is marked handled, so the box
            ' does not receive the Enter character.
            If sender.name = "txtAgencyCode" Then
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
                ComboReligion.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboReligion" Then
                txtTelNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtTelNo" Then
                txtMobileNo.Focus()
                e.Handled = True
            ElseIf sender.name = "txtMobileNo" Then
                txtEmailId.Focus()
                e.Handled = True
            ElseIf sender.name = "txtEmailId" Then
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
                btnClose.Focus()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Dim g_KeyPress As Boolean
        Dim blnIsDelete As Boolean = False
        Dim blnIsSpace As Boolean = False
        Dim blnIsCaps As Boolean = False
        Dim blnIsSmall As Boolean = False
        ' Net rule of the flags below: backspace (8), space (32), delete (127), A–Z and a–z are
        ' let through, and every other character is blocked.
        Dim intCharacterConversion As Integer = Microsoft.VisualBasic.Asc(e.KeyChar)
        If Not (intCharacterConversion = 8 Or intCharacterConversion = 32) Then

            ' Backspace and space skip all the tests and leave every flag False, which the next If
            ' treats as allowed.
            blnIsDelete = (intCharacterConversion = 127)

            If Not blnIsDelete Then

                blnIsCaps = ((intCharacterConversion >= 65 And intCharacterConversion <= 90))

                If Not blnIsCaps Then

                    blnIsSmall = ((intCharacterConversion >= 97 And intCharacterConversion <= 122))

                    If Not blnIsSmall Then

                        g_KeyPress = False
                        ' blnIsSpace ends up True only for a character outside every allowed
                        ' group; it is the flag that makes the key rejected.
                        blnIsSpace = True

                    End If

                End If

            End If

        End If

        ' The outer test passes unless blnIsSpace was set. For example, 'k' (107) sets blnIsSmall,
        ' passes and sets g_KeyPress True. '5' (53) matches no group, sets blnIsSpace, fails here
        ' and leaves g_KeyPress False.
        If blnIsDelete Or blnIsSpace <> True Then

            If blnIsDelete Or blnIsSmall <> True Then

                If blnIsDelete Or blnIsCaps <> True Then

                    blnIsDelete = False

                End If

                blnIsCaps = False

            End If

            blnIsSmall = False

            g_KeyPress = True

        End If

        blnIsSpace = False

        ' A rejected character is marked handled, so it never reaches the text box; Enter is
        ' rejected here as well.
        If g_KeyPress <> True Then

            e.Handled = True

        Else

            e.Handled = False

        End If

    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Reapplied on each key release, so letters typed after the first release are upper case.
        txtName.CharacterCasing = CharacterCasing.Upper
        ' Runs on every key release, including arrows and Shift, so each of those also re-runs the
        ' query below.
        DataGridView1.Visible = True
        Dim length As Integer = txtName.Text.Length
        Dim OleDb1 As New OleDb.OleDbConnection(u.strConnAgent)
        Dim Da1 As OleDb.OleDbDataAdapter
        Dim Ds1 As DataSet
        ' The current text length is concatenated into the SQL as a number, and only the prefix
        ' itself is a parameter. For example, "RA" gives left(Agencyname,2) = ? with "RA" bound.
        ' Unlike the other loads, there is no TOP 20 here, and rows are ordered by name.
        Dim sql() As String = New String() {"SELECT AgencyCode, AgencyName as name, AgencyStreetCol as add01, AgencyAdd01 as add02, AgencyCity as city, AgencyPinCode as pincode, AgencyReligion as Designation, AgencyMU as maritalstatus, AgencyMobileNumber, AgencyLandlIneNumber as mobile_Number, AgencyEmailid as EmailId, AgencyFaxNumber as FaxNumber, AgencyMF as LICPortalID, AgencyNameTitle as LICPortalPWD, agtdob as AgentDOB  FROM AgencyMaster where left(Agencyname,", length, ") = ? order by agencyname"}

        Da1 = New OleDb.OleDbDataAdapter(String.Concat(sql), OleDb1)
        Da1.SelectCommand.Parameters.AddWithValue("@AgencyName", txtName.Text.ToString())
        Ds1 = New DataSet()
        Da1.Fill(Ds1, "Names")
        Ds1.Tables("Names").Columns(0).ColumnName = "Agency Code"
        Ds1.Tables("Names").Columns(1).ColumnName = "Name"
        Ds1.Tables("Names").Columns(6).ColumnName = "Designation"
        Ds1.Tables("Names").Columns(8).ColumnName = "Mobile Number"
        Ds1.Tables("Names").Columns(12).ColumnName = "Portal ID"
        Ds1.Tables("Names").Columns(13).ColumnName = "Portal Password"
        Ds1.Tables("Names").Columns(14).ColumnName = "DOB"
        Dim DV1 As DataView
        DV1 = Ds1.Tables("Names").DefaultView
        DataGridView1.DataSource = DV1.Table
        DataGridView1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders) 'Autmatically adjust the cell size when cell content changes
        ' Same renames and hidden columns as Load, so CellClick's indices still hold on the
        ' filtered rows.
        DataGridView1.Columns(13).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(9).Visible = False
        DataGridView1.Columns(10).Visible = False
        DataGridView1.Columns(11).Visible = False

        Da1.Dispose()
        Da1 = Nothing
        Ds1.Dispose()
        Ds1 = Nothing
        OleDb1.Close()
        OleDb1.Dispose()
        OleDb1 = Nothing

    End Sub

    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave


    End Sub

    Private Sub txtTelNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        Dim g_KeyPress As Boolean
        Dim int_Keypress As Integer
        int_Keypress = Asc(e.KeyChar)
        ' Only backspace (8) and the digits 0–9 pass; every other character is marked handled and
        ' dropped.
        If (int_Keypress = 8) Or (int_Keypress >= Asc("0") And int_Keypress <= Asc("9")) Then
            g_KeyPress = True
        Else
            g_KeyPress = False
        End If
        If g_KeyPress <> True Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtPinCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPinCode.KeyPress
        ' Same digits-and-backspace rule as the telephone box, written as a nested test: any
        ' character other than 8 that falls outside '0'–'9' is blocked.
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtMobileNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobileNo.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFaxNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' TextBox1 is the source GoWays reads; it accepts only digits and backspace and is not emptied
    ''' by clear.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each key release reapplies upper-case casing to the box, so letters typed afterward are
    ''' stored in upper case.
    ''' </summary>
    Private Sub txtAdd01_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdd01.KeyUp
        txtAdd01.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtColonyName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColonyName.KeyUp
        txtColonyName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtCity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyUp
        txtCity.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtAgencyCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAgencyCode.KeyUp
        txtAgencyCode.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtLicPortalID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLicPortalID.KeyUp
        txtLicPortalID.CharacterCasing = CharacterCasing.Upper
    End Sub
    Private Sub GoWays()
        ' An empty TextBox1 skips both the delete and the insert, so NewSecontString keeps
        ' whatever it held before.
        If TextBox1.Text = "" Then Exit Sub
        ' deletetemp empties NewSecontString on the m.strConnXLDB connection before the insert,
        ' which runs on m.strConnAgent.
        deletetemp()

        Dim minus As String

        minus = "insert into NewSecontString (SecontSt)values(?)"
        Dim ettosql As OleDb.OleDbConnection = New OleDb.OleDbConnection(m.strConnAgent)
        If (ettosql.State = ConnectionState.Closed) Then
            ettosql.Open()
        End If
        Dim cmdnew As OleDb.OleDbCommand = New OleDb.OleDbCommand(minus, ettosql)
        ' The value is stored as text exactly as typed.
        cmdnew.Parameters.AddWithValue("@SecontSt", TextBox1.Text)
        cmdnew.ExecuteNonQuery()
        cmdnew.Dispose()
        cmdnew = Nothing
        ettosql.Close()

        ettosql.Dispose()
        ettosql = Nothing
    End Sub

    Private Sub StatusUpdate(ByVal CurrentPage As String, ByVal LastPage As String, ByVal status As String, statusType As String)
        Dim sql, sqlInsert As String

        sql = ""
        ' A WebRro row holding only the agency code is inserted first; the update below then fills
        ' in its starting values.
        sqlInsert = "insert into WebRro (AgencyCode) values (?)"
        Dim OleDbR As New OleDb.OleDbConnection(m.strConnAgent)
        If OleDbR.State = ConnectionState.Closed Then OleDbR.Open()
        Dim cmdR As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqlInsert, OleDbR)
        cmdR.Parameters.AddWithValue("@AgencyCode", txtAgencyCode.Text)
        cmdR.ExecuteNonQuery()
        OleDbR.Close()

        OleDbR.Dispose()
        OleDbR = Nothing
        ' Only "NewRecord" builds the update text; Save's insert path is the one shown caller, and
        ' it passes that value.
        If statusType = "NewRecord" Then

            ' Fixed starting values for the page counters, status flags and date range are joined
            ' into the SQL as literals. The agency code is the only bound parameter and selects
            ' every WebRro row with that code.
            sql = "update WebRro set TotalPolPageSt='" & "1" & "', LapsedPageSt='" & "1" & "', PolCalPageSt='" & "1" & "', TotalPolPageLt='" & "1" & "', LapsedPageLt='" & "1" & "', PolCalPageLt='" & "1" & "', Datefrom='" & "01/01/1950" & "', DateTo='" & "01/01/2020" & "', TotalPolStatus='" & "N" & "', LapsedStatus='" & "N" & "', PolCalStatus='" & "N" & "', ImageStatus='" & "N" & "', FullnameStatus='" & "N" & "', ImageDown='" & "1" & "', FullName='" & "1" & "' where AgencyCode =?"
        End If
        Dim OleDb4 As New OleDb.OleDbConnection(m.strConnAgent)
        If OleDb4.State = ConnectionState.Closed Then OleDb4.Open()
        Dim cmd4 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, OleDb4)
        cmd4.Parameters.AddWithValue("@AgencyCode", txtAgencyCode.Text)
        cmd4.ExecuteNonQuery()
        OleDb4.Close()

        OleDb4.Dispose()
        OleDb4 = Nothing
    End Sub

    Private Sub deletetemp()
        Dim cmd As OleDb.OleDbCommand
        ' Uses m.strConnXLDB, unlike the other WebRro and NewSecontString calls, which use
        ' m.strConnAgent.
        Dim NewOle1 As New OleDb.OleDbConnection(m.strConnXLDB)
        If NewOle1.State = ConnectionState.Closed Then NewOle1.Open()
        ' No WHERE clause: every row in NewSecontString is removed.
        cmd = New OleDb.OleDbCommand("delete from NewSecontString", NewOle1)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        NewOle1.Close()

        NewOle1.Dispose()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
