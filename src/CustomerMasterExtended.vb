' Maintains the customermasterextended table through OLE DB connections built from u.strConnAgent,
' with one row per customer code. FillGrid reads every row, ordered by name, into ten columns of
' D1 and puts the customer code in column 1. A cell click and the delete handler read that column
' back to find their record. Saving first checks the exam date, then looks up the code and either
' inserts a new row or calls doUpdation; both paths refill D1 afterwards. Each database step opens
' and closes its own connection, so no connection or reader stays open between calls.
Imports System.Data.OleDb

Public Class CustomerMasterExtended

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Takes the customer code from column 1 of the current row, where FillGrid puts it. The
        ' cell value is converted implicitly to Integer, so a cell that holds no number fails
        ' here, before any prompt appears.
        Dim r1 As Integer = D1.CurrentRow.Index
        Dim Cod As Integer = D1.Item(1, r1).Value

        ' Cancel leaves the table untouched; only OK goes on to the delete.
        If MsgBox("Record of customer code=" & Cod & " shall be deleted", vbOKCancel, u.strCompany) = vbCancel Then
            Exit Sub
        End If

        ' Cod is an Integer, so the condition built by concatenation is always a plain number.
        Dim str As String = "delete from customermasterextended where customercode=" & Cod

        Dim OCon As New OleDbConnection(u.strConnAgent)
        If OCon.State = ConnectionState.Closed Then
            OCon.Open()
        End If

        Dim Ocmd As New OleDbCommand(str, OCon)
        Ocmd.ExecuteNonQuery()

        Ocmd.Dispose()
        Ocmd = Nothing
        OCon.Close()
        OCon.Dispose()
        OCon = Nothing
        ' Blanks the remaining cells and then rebuilds them from the table, so the deleted record
        ' no longer appears in D1.
        cleargrid()
        FillGrid()

    End Sub

    Private Sub doUpdation()
        Dim StrUpdt As String
        ' The SET clause lists 24 unnamed ? markers. OLE DB binds parameters by position, so the
        ' AddWithValue calls below must follow exactly this column order, from nametitle first to
        ' remarks last.
        StrUpdt = "Update customermasterextended set "
        StrUpdt = StrUpdt & "nametitle =?,"
        StrUpdt = StrUpdt & "name=?,"
        StrUpdt = StrUpdt & "occupation=?,"
        StrUpdt = StrUpdt & "desig=?,"
        StrUpdt = StrUpdt & "income=?,"
        StrUpdt = StrUpdt & "employer=?,"
        StrUpdt = StrUpdt & "lengthser=?,"
        StrUpdt = StrUpdt & "eduquali=?,"
        StrUpdt = StrUpdt & "markidentification=?,"
        StrUpdt = StrUpdt & "height=?,"
        StrUpdt = StrUpdt & "weight=?,"
        StrUpdt = StrUpdt & "placebirth=?,"
        StrUpdt = StrUpdt & "fname=?,"
        StrUpdt = StrUpdt & "bloodgroup=?,"
        StrUpdt = StrUpdt & "BP=?,"
        StrUpdt = StrUpdt & "pulserate=?,"
        StrUpdt = StrUpdt & "teethcount=?,"
        StrUpdt = StrUpdt & "abdomen=?,"
        StrUpdt = StrUpdt & "chestAE=?,"
        StrUpdt = StrUpdt & "chestAI=?,"
        StrUpdt = StrUpdt & "visionLeft=?,"
        StrUpdt = StrUpdt & "visionright=?,"
        StrUpdt = StrUpdt & "Healthdate=?,"
        StrUpdt = StrUpdt & "remarks=?"
        ' The key comes from Val, so a blank or non-numeric code becomes 0. Neither
        ' customerfamilycode nor customercode is in the SET list, so both keep their stored
        ' values.
        StrUpdt = StrUpdt & " where customercode=" & Val(txtCustomerCode.Text)
        ' Shows the finished statement text in a message box before the connection opens.
        MsgBox(StrUpdt)

        Dim OCon As New OleDbConnection(u.strConnAgent)
        If OCon.State = ConnectionState.Closed Then
            OCon.Open()
        End If
        Dim Ocmd As New OleDbCommand(StrUpdt, OCon)
        ' Every value is passed as the raw text of its control, so converting it to the column's
        ' type is left to the provider.
        Ocmd.Parameters.AddWithValue("?", ComboNameTitle.Text)
        Ocmd.Parameters.AddWithValue("?", txtName.Text)
        Ocmd.Parameters.AddWithValue("?", TxtOccuption.Text)
        Ocmd.Parameters.AddWithValue("?", TxtDesignation.Text)
        Ocmd.Parameters.AddWithValue("?", TxtIncome.Text)
        Ocmd.Parameters.AddWithValue("?", txtemployer.Text)
        Ocmd.Parameters.AddWithValue("?", txtLenService.Text)
        Ocmd.Parameters.AddWithValue("?", txtEduQual.Text)
        Ocmd.Parameters.AddWithValue("?", txtmark.Text)
        Ocmd.Parameters.AddWithValue("?", txtHeight.Text)
        Ocmd.Parameters.AddWithValue("?", txtweight.Text)
        Ocmd.Parameters.AddWithValue("?", txtPlaceBirth.Text)
        Ocmd.Parameters.AddWithValue("?", txtFname.Text)
        Ocmd.Parameters.AddWithValue("?", txtBloodGroup.Text)
        Ocmd.Parameters.AddWithValue("?", txtBloodPressure.Text)
        Ocmd.Parameters.AddWithValue("?", txtPulseRate.Text)
        Ocmd.Parameters.AddWithValue("?", txtTeethCount.Text)
        Ocmd.Parameters.AddWithValue("?", txtabdomen.Text)
        Ocmd.Parameters.AddWithValue("?", txtChestAfterEx.Text)
        Ocmd.Parameters.AddWithValue("?", txtChestAfterInhale.Text)
        Ocmd.Parameters.AddWithValue("?", txtvisionLEye.Text)
        Ocmd.Parameters.AddWithValue("?", txtVisionReye.Text)
        Ocmd.Parameters.AddWithValue("?", txtMedExamDate.Text)
        Ocmd.Parameters.AddWithValue("?", txtremarks.Text)
        ' Finally releases the command and connection even when the update throws. FillGrid then
        ' runs only after an update that succeeds.
        Try
            Ocmd.ExecuteNonQuery()
        Finally
            Ocmd.Dispose()
            Ocmd = Nothing
            OCon.Close()
            OCon.Dispose()
            OCon = Nothing
        End Try
        FillGrid()

    End Sub
    Private Sub FillGrid()
        ' This truncates the grid. Row 0 exists before the first read, and each record then adds
        ' one row so the next index is always there. The row left over after the last record is
        ' removed below, so with n records, rows 0 to n-1 hold data, followed by the new row.
        D1.RowCount = 2
        Dim r1 As Integer = 0
        Dim str As String = "select * from customermasterextended order by name"
        Dim OCon As New OleDbConnection(u.strConnAgent)
        If OCon.State = ConnectionState.Closed Then
            OCon.Open()
        End If
        Dim OCmd As New OleDbCommand(str, OCon)
        Dim ORs As OleDbDataReader = OCmd.ExecuteReader
        Do While ORs.Read
            ' Column 1 must stay the customer code, because btnDelete_Click and D1_CellClick read
            ' the code back from there.
            D1.Item(0, r1).Value = ORs.Item("customerfamilycode")
            D1.Item(1, r1).Value = ORs.Item("customercode")
            D1.Item(2, r1).Value = ORs.Item("name")
            D1.Item(3, r1).Value = ORs.Item("occupation")
            D1.Item(4, r1).Value = ORs.Item("desig")
            D1.Item(5, r1).Value = ORs.Item("employer")
            D1.Item(6, r1).Value = ORs.Item("height")
            D1.Item(7, r1).Value = ORs.Item("weight")
            D1.Item(8, r1).Value = ORs.Item("bloodgroup")
            D1.Item(9, r1).Value = ORs.Item("BP")

            r1 = r1 + 1
            D1.RowCount = D1.RowCount + 1
        Loop
        D1.RowCount = D1.RowCount - 1
        ORs.Close()
        ORs = Nothing
        OCmd.Dispose()
        OCmd = Nothing
        OCon.Close()
        OCon.Dispose()
        OCon = Nothing


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        ' The date must be exactly 10 characters long. Characters 1-2 are read as the day, 4-5 as
        ' the month and 7-10 as the year; the characters at positions 3 and 6 are not checked.
        ' Text whose characters 4-5 are 13 fails on the month check.
        If txtMedExamDate.Text.Length < 10 Then
            MsgBox("Date Incorrect", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        ElseIf txtMedExamDate.Text.Length > 10 Then
            MsgBox("Date Incorrect", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        ElseIf Mid(txtMedExamDate.Text, 1, 2) = "" Then
            MsgBox("Date Incorrect", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        ElseIf Val(Mid(txtMedExamDate.Text, 4, 2)) < 1 Or Val(Mid(txtMedExamDate.Text, 4, 2)) > 12 Then
            MsgBox("Date Incorrect", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        ElseIf Val(Mid(txtMedExamDate.Text, 1, 2)) < 1 Or Val(Mid(txtMedExamDate.Text, 1, 2)) > 31 Then
            MsgBox("Date Incorrect", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        ElseIf Val(Mid(txtMedExamDate.Text, 7, 4)) > Date.Today.Year Then
            MsgBox("Date Incorrect", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        End If

        'Date should not be more than 15 yrs old
        If Val(Mid(txtMedExamDate.Text, 7, 4)) >= (Date.Today.Year - 15) Then
        Else
            MsgBox("Date more than 15 years old", vbInformation, u.strCompany)
            txtMedExamDate.Focus()
            Exit Sub
        End If

        ' Looks up the code to decide between insert and update; Val turns a blank code into 0.
        Dim StrC As String = "select * from customermasterExtended where customercode=" & Val(txtCustomerCode.Text)

        Dim OCon As New OleDbConnection(u.strConnAgent)
        If OCon.State = ConnectionState.Closed Then
            OCon.Open()
        End If

        Dim OCmd As New OleDbCommand(StrC, OCon)
        Dim ORs As OleDbDataReader
        ORs = OCmd.ExecuteReader
        ORs.Read()
        ' HasRows is False when the query returned nothing, which marks the code as new, so an
        ' insert follows.
        If ORs.HasRows = False Then
            ' The lookup reader and connection are closed before the insert opens a second
            ' connection.
            ORs.Close()
            ORs = Nothing
            OCmd.Dispose()
            OCmd = Nothing
            OCon.Close()
            OCon.Dispose()
            OCon = Nothing

            ' A blank length of service or income becomes 0, and that 0 is also written back into
            ' the text box the user sees.
            If txtLenService.Text = "" Then
                txtLenService.Text = "0"
            End If
            If TxtIncome.Text = "" Then
                TxtIncome.Text = "0"
            End If


            'Insert New Record
            Dim StrIns As String
            StrIns = "insert into CustomerMasterExtended(customercode,customerfamilycode,nametitle,name,"
            StrIns = StrIns & "occupation, desig, income, employer, lengthser, eduquali, markidentification,height, weight,"
            StrIns = StrIns & "placebirth, fname, bloodgroup,BP,pulserate,teethcount, abdomen, chestAE, chestAI,"
            StrIns = StrIns & "visionLeft, visionRight, HealthDate, remarks) values ("
            ' The customer and family codes are concatenated as numbers from Val. The remaining 24
            ' ? markers are bound by position to the parameters added below, which follow the same
            ' order as the column list.
            StrIns = StrIns & Val(txtCustomerCode.Text) & "," & Val(txtFamilyCode.Text) & ",?,?,"
            StrIns = StrIns & "?,?,?,?,"
            StrIns = StrIns & "?,?,?,?,?,"
            StrIns = StrIns & "?,?,?,?,?,"
            StrIns = StrIns & "?,?,?,?,"
            StrIns = StrIns & "?,?,?,?)"
            Dim OCon1 As New OleDbConnection(u.strConnAgent)
            If OCon1.State = ConnectionState.Closed Then
                OCon1.Open()
            End If

            Dim Ocmd1 As New OleDbCommand(StrIns, OCon1)
            Ocmd1.Parameters.AddWithValue("?", ComboNameTitle.Text)
            Ocmd1.Parameters.AddWithValue("?", txtName.Text)
            Ocmd1.Parameters.AddWithValue("?", TxtOccuption.Text)
            Ocmd1.Parameters.AddWithValue("?", TxtDesignation.Text)
            Ocmd1.Parameters.AddWithValue("?", TxtIncome.Text)
            Ocmd1.Parameters.AddWithValue("?", txtemployer.Text)
            Ocmd1.Parameters.AddWithValue("?", txtLenService.Text)
            Ocmd1.Parameters.AddWithValue("?", txtEduQual.Text)
            Ocmd1.Parameters.AddWithValue("?", txtmark.Text)
            Ocmd1.Parameters.AddWithValue("?", txtHeight.Text)
            Ocmd1.Parameters.AddWithValue("?", txtweight.Text)
            Ocmd1.Parameters.AddWithValue("?", txtPlaceBirth.Text)
            Ocmd1.Parameters.AddWithValue("?", txtFname.Text)
            Ocmd1.Parameters.AddWithValue("?", txtBloodGroup.Text)
            Ocmd1.Parameters.AddWithValue("?", txtBloodPressure.Text)
            Ocmd1.Parameters.AddWithValue("?", txtPulseRate.Text)
            Ocmd1.Parameters.AddWithValue("?", txtTeethCount.Text)
            Ocmd1.Parameters.AddWithValue("?", txtabdomen.Text)
            Ocmd1.Parameters.AddWithValue("?", txtChestAfterEx.Text)
            Ocmd1.Parameters.AddWithValue("?", txtChestAfterInhale.Text)
            Ocmd1.Parameters.AddWithValue("?", txtvisionLEye.Text)
            Ocmd1.Parameters.AddWithValue("?", txtVisionReye.Text)
            Ocmd1.Parameters.AddWithValue("?", txtMedExamDate.Text)
            Ocmd1.Parameters.AddWithValue("?", txtremarks.Text)
            Ocmd1.ExecuteNonQuery()

            Ocmd1.Dispose()
            Ocmd1 = Nothing
            OCon1.Close()
            OCon1.Dispose()
            OCon1 = Nothing
            ' Only the insert path refreshes D1 here; the update path relies on doUpdation calling
            ' FillGrid.
            FillGrid()


        Else 'For Updation
            ' The reader and connection are released first, and doUpdation then opens its own
            ' connection.
            ORs.Close()
            ORs = Nothing
            OCmd.Dispose()
            OCmd = Nothing
            OCon.Close()
            OCon.Dispose()
            OCon = Nothing
            doUpdation()
        End If

    End Sub


    Private Sub btnShowFamilyHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFamilyHistory.Click
        ' Values are copied into u only when a code is present. CustomerMasterExtended_Load reads
        ' these same four fields back into the form.
        If txtCustomerCode.Text <> "" Then
            u.NameTitleforHealthHistory = ComboNameTitle.Text
            u.NameForHealthHistory = txtName.Text
            u.CusCodeForFamHealthHistory = Val(txtCustomerCode.Text)
            u.FamilyCode = Val(txtFamilyCode.Text)
        Else
            MsgBox("Customer Code Blank", vbInformation, u.strCompany)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' txtCMs takes priority when both boxes hold numbers. With this constant, 61 in txtCMs
        ' gives 24 in txtInches, rounded to a whole number, and 10 in txtInches gives 25.42 in
        ' txtCMs, rounded to two places.
        Dim AppConst As Double = 2.54166666666667
        If IsNumeric(txtCMs.Text) = True Then
            txtInches.Text = Math.Round(Val(txtCMs.Text) / AppConst)
        ElseIf IsNumeric(txtInches.Text) = True Then
            txtCMs.Text = Math.Round(Val(txtInches.Text) * AppConst, 2)
        End If

    End Sub
    ''' <summary>
    ''' Writes an empty string into columns 0 to 9 of every row, the last row included, without
    ''' changing the row count; FillGrid then resets the count itself.
    ''' </summary>
    Private Sub cleargrid()
        Dim g As Integer = 0
        Dim i As Integer = 0
        For g = 0 To 9
            i = 0
            Dim K1 As Integer = D1.RowCount - 1
            For i = 0 To K1
                D1.Item(g, i).Value = ""
            Next i

        Next g

    End Sub

    ''' <summary>
    ''' The first four assignments read the same u fields that btnShowFamilyHistory_Click stores.
    ''' The full list is loaded afterwards.
    ''' </summary>
    Private Sub CustomerMasterExtended_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtCustomerCode.Text = u.CusCodeForFamHealthHistory
        txtName.Text = u.NameForHealthHistory
        ComboNameTitle.Text = u.NameTitleforHealthHistory
        txtFamilyCode.Text = u.FamilyCode
        DTPDOB.Text = u.CustomerDOB
        FillGrid()
    End Sub

    Private Sub D1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D1.CellClick
        ' Loads the record whose code sits in column 1 of the clicked row into the edit fields, so
        ' saving that same code afterwards takes the update path.
        Dim r1 As Integer = D1.CurrentRow.Index
        Dim Cod As Integer = D1.Item(1, r1).Value

        Dim str As String = "select * from customermasterextended where customercode=" & Cod
        Dim OCon As New OleDbConnection(u.strConnAgent)
        If OCon.State = ConnectionState.Closed Then
            OCon.Open()
        End If
        Dim OCmd As New OleDbCommand(str, OCon)
        Dim ORs As OleDbDataReader = OCmd.ExecuteReader
        ORs.Read()
        ' When no row matches, the fields keep their previous contents. Each column must hold a
        ' value, because assigning a null to Text fails.
        If ORs.HasRows = True Then
            txtCustomerCode.Text = ORs.Item("customercode")
            txtFamilyCode.Text = ORs.Item("customerfamilycode")
            ComboNameTitle.Text = ORs.Item("nametitle")
            txtName.Text = ORs.Item("name")
            TxtOccuption.Text = ORs.Item("Occupation")
            TxtDesignation.Text = ORs.Item("desig")
            TxtIncome.Text = ORs.Item("income")
            txtemployer.Text = ORs.Item("employer")
            txtLenService.Text = ORs.Item("lengthser")
            txtEduQual.Text = ORs.Item("eduquali")
            txtmark.Text = ORs.Item("markidentification")
            txtHeight.Text = ORs.Item("height")
            txtweight.Text = ORs.Item("weight")
            txtPlaceBirth.Text = ORs.Item("placebirth")
            txtFname.Text = ORs.Item("Fname")
            txtBloodGroup.Text = ORs.Item("bloodgroup")
            txtBloodPressure.Text = ORs.Item("bp")
            txtPulseRate.Text = ORs.Item("pulserate")
            txtTeethCount.Text = ORs.Item("teethcount")
            txtabdomen.Text = ORs.Item("abdomen")
            txtChestAfterEx.Text = ORs.Item("chestae")
            txtChestAfterInhale.Text = ORs.Item("chestai")
            txtvisionLEye.Text = ORs.Item("visionleft")
            txtVisionReye.Text = ORs.Item("visionRight")
            txtMedExamDate.Text = ORs.Item("healthdate")
            txtremarks.Text = ORs.Item("remarks")
        End If
        ORs.Close()
        ORs = Nothing
        OCmd.Dispose()
        OCmd = Nothing
        OCon.Close()
        OCon.Dispose()
        OCon = Nothing

    End Sub
End Class
