''' <summary>
''' A form that imports a fixed-width policy text file into the agent database through OleDb.
''' Clicking the import button runs import_data, which lets the user pick a file. For each line it
''' deletes any stored policy with the same number, along with that policy's customer and family
''' rows. It then cuts the name, title, address, birth date and policy fields out by character
''' position, inserts a CustomerMaster row, reads back the highest customer code and inserts a
''' PolicyMaster row under that code. After the file ends, the user may build FamilyMaster rows for
''' every customer still carrying family code '0'. Every connection is opened from the shared
''' strConnAgent string.
''' </summary>
Public Class LICDATA
    Dim count As Integer
    Private Sub LICDATA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        count = 0
    End Sub


    ''' <summary>
    ''' Reads the chosen file line by line, one policy per line, using 1-based Mid positions. A line
    ''' whose delete or insert step fails shows the error and is skipped; all other lines are
    ''' counted in xcnt.
    ''' </summary>
    Private Sub import_data()
        Dim txfile As String
        ' Titles that may open the 40-character name field at column 90. Each ends in a space, so
        ' a title only matches when a space follows it.
        Dim ArrFirstName(24) As String
        ArrFirstName(0) = "DR. "
        ArrFirstName(1) = "DR "
        ArrFirstName(2) = "MR. "
        ArrFirstName(3) = "MR "
        ArrFirstName(4) = "SHREE "
        ArrFirstName(5) = "SHRI "
        ArrFirstName(6) = "MRS. "
        ArrFirstName(7) = "MRS "
        ArrFirstName(8) = "SRI "
        ArrFirstName(9) = "MISS. "
        ArrFirstName(10) = "MISS "
        ArrFirstName(11) = "MAST "
        ArrFirstName(12) = "MAST. "
        ArrFirstName(13) = "CAPT "
        ArrFirstName(14) = "CAPT. "
        ArrFirstName(15) = "LT. "
        ArrFirstName(16) = "LT "
        ArrFirstName(17) = "LT.COL. "
        ArrFirstName(18) = "COL "
        ArrFirstName(19) = "COL. "
        ArrFirstName(20) = "MAJ. "
        ArrFirstName(21) = "MAJ "
        ArrFirstName(22) = "GEN. "
        ArrFirstName(23) = "GEN "
        ArrFirstName(24) = "ADVOCATE "
        ' substr and larr refer to the same array as ArrFirstName; the matching loop reads it as
        ' larr.
        Dim substr As String() = ArrFirstName
        Dim larr As String() = substr
        ' Length of each title in ArrFirstName at the same index, counting the trailing space:
        ' "DR. " is 4, "LT.COL. " is 8 and "ADVOCATE " is 9. Both arrays must stay aligned,
        ' because the length sets the compare window and how much of the name is skipped.
        Dim Larray(24) As Integer
        Larray(0) = 4
        Larray(1) = 3
        Larray(2) = 4
        Larray(3) = 3
        Larray(4) = 6
        Larray(5) = 5
        Larray(6) = 5
        Larray(7) = 4
        Larray(8) = 4
        Larray(9) = 6
        Larray(10) = 5
        Larray(11) = 5
        Larray(12) = 6
        Larray(13) = 5
        Larray(14) = 6
        Larray(15) = 4
        Larray(16) = 3
        Larray(17) = 8
        Larray(18) = 4
        Larray(19) = 5
        Larray(20) = 5
        Larray(21) = 4
        Larray(22) = 5
        Larray(23) = 4
        Larray(24) = 9
        Dim loopcnt As Integer
        Dim gfd As Integer
        ' rarray is another name for Larray.
        Dim rarray As Integer() = Larray
        loopcnt = 0
        gfd = 0
        ' flag records whether a title matched on the current line, and gfd holds the index of the
        ' matching title.
        Dim flag As Boolean = False
        Dim counter As Integer = 0
        Dim ssql As String
        Dim lcname_title As String = ""
        Dim lcname As String = ""
        Dim lcadd1 As String = ""
        Dim lcadd2 As String = ""
        Dim lccity As String = ""
        Dim lcpincode As String = ""
        Dim lccustcode As String = ""
        Dim lcDOBM As String = ""
        Dim lcDOBD As String = ""
        Dim lcDOBY As String = ""
        Dim lclastid As String = ""
        Dim xCount As Integer = 0
        Dim xcnt As Integer = 0
        Me.OpenFileDialog1.Filter = "Text File (*.txt)|*.txt"
        Me.OpenFileDialog1.Title = "Select LIC Text file"
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.ShowDialog()
        ' If the dialog is cancelled, FileName stays "" and the check below skips the whole import
        ' without a message.
        txfile = Me.OpenFileDialog1.FileName

        Me.TextBox1.Text = txfile
        Try
            If Me.TextBox1.Text <> "" Then
                ' The reader opens before the Exists check, so a missing file raises at this point
                ' and the outer Catch reports it.
                Using myFile As System.IO.StreamReader = New System.IO.StreamReader(txfile)
                If System.IO.File.Exists(txfile) Then
                    ' The file is read once more in full only to count its lines, which sets the
                    ' progress bar maximum.
                    xCount = System.IO.File.ReadAllLines(txfile).Length
                    While (myFile.Peek <> -1)
                        Dim seriline As String
                        seriline = myFile.ReadLine
                        ' Apostrophes would end the single-quoted literals built into the SQL
                        ' below, so they and commas become periods. Character 19 becomes "0".
                        seriline = Replace(seriline, "'", ".")
                        seriline = Replace(seriline, ",", ".")
                        seriline = Replace(seriline, Chr(19), "0")
                        Dim linelen As Integer
                        linelen = seriline.Length
                        loopcnt = 0
                        flag = False
                        ' The policy number is characters 6–14. For each customer holding it, the
                        ' family row, then the customer row, then the policy rows are deleted, so
                        ' importing the same file again replaces records.
                        Dim MyConn1 As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
                        Try
                            Dim CSQL1 As String = "Select PMCustomerCode from policymaster where PMPolicyNumber='" & Mid(seriline, 6, 9) & "'"
                            Dim cDeleSQL As String = "delete from policymaster where PMPolicyNumber='" & Mid(seriline, 6, 9) & "'"
                            Dim cRecord As OleDb.OleDbDataReader
                            MyConn1.Open()
                            cRecord = New OleDb.OleDbCommand(CSQL1, MyConn1).ExecuteReader
                            While cRecord.Read
                                Dim cDeleSQL1 As String = "Delete from familymaster where familycode=(Select customerfamilycode from customermaster where CustomerCode=" & cRecord("PMCustomerCode") & ")"
                                Dim Delecmd1 As OleDb.OleDbCommand = New OleDb.OleDbCommand(cDeleSQL1, MyConn1)
                                Delecmd1.ExecuteNonQuery()
                                Dim cDeleSQL2 As String = "delete from customermaster where CustomerCode=" & cRecord("PMCustomerCode")
                                Dim Delecmd2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(cDeleSQL2, MyConn1)
                                Delecmd2.ExecuteNonQuery()
                                Delecmd1 = New OleDb.OleDbCommand(cDeleSQL, MyConn1)
                                Delecmd1.ExecuteNonQuery()

                            End While
                            MyConn1.Close()
                        Catch ex As Exception
                            MyConn1.Close()
                            MsgBox(ex.Message)
                            Continue While
                        End Try

                        ' All 25 titles are tried without stopping, case-insensitively, so the
                        ' last match wins. For "MRS. A", index 6 ("MRS. ") matches, while "MR. "
                        ' compares "MRS." and fails.
                        While loopcnt < 25
                            If UCase(Mid(seriline, 90, rarray(loopcnt))) = UCase(larr(loopcnt)) Then
                                flag = True
                                gfd = loopcnt
                            End If
                            loopcnt = loopcnt + 1
                        End While
                        ' No title found: the whole 40-character field is the name, and the title
                        ' is empty.
                        If Not flag Then
                            lcname_title = ""
                            lcname = Trim(UCase(Mid(seriline, 90, 40)))
                            lcadd1 = Trim(UCase(Mid(seriline, 130, 35)))
                            lcadd2 = Trim(UCase(Mid(seriline, 165, 35)))
                            lccity = Trim(UCase(Mid(seriline, 200, 35)))
                            ' Not trimmed here; Val converts it to a number later either way.
                            lcpincode = Mid(seriline, 235, 6)
                            ' The birth date is taken as DDMMYYYY from columns 70–77 only when all
                            ' eight characters are non-blank. For example, "15081970" gives 15, 08
                            ' and 1970; otherwise it becomes 00/00/0000.
                            If Not (Trim(Mid(seriline, 70, 1)) = "" Or Trim(Mid(seriline, 71, 1)) = "" Or Trim(Mid(seriline, 72, 1)) = "" Or Trim(Mid(seriline, 73, 1)) = "" Or Trim(Mid(seriline, 74, 1)) = "" Or Trim(Mid(seriline, 75, 1)) = "" Or Trim(Mid(seriline, 76, 1)) = "" Or Trim(Mid(seriline, 77, 1)) = "") Then
                                lcDOBD = Mid(seriline, 70, 2)
                                lcDOBM = Mid(seriline, 72, 2)
                                lcDOBY = Mid(seriline, 74, 4)
                            Else
                                lcDOBD = "00"
                                lcDOBM = "00"
                                lcDOBY = "0000"
                            End If

                            ' Characters 15–32, used as the customer name when the name field is
                            ' blank.
                            lclastid = Trim(Mid(seriline, 15, 18))
                        Else
                            loopcnt = gfd

                            lcname_title = Trim(UCase(larr(loopcnt)))
                            ' The name starts right after the title and stays inside the same
                            ' 40-character field. For "DR. " (length 4), that is Mid(seriline, 94,
                            ' 36).
                            lcname = Trim(UCase(Mid(seriline, 90 + rarray(loopcnt), 40 - rarray(loopcnt))))
                            lcadd1 = Trim(UCase(Mid(seriline, 130, 35)))
                            lcadd2 = Trim(UCase(Mid(seriline, 165, 35)))
                            lccity = Trim(UCase(Mid(seriline, 200, 35)))
                            lcpincode = Trim(Mid(seriline, 235, 6))
                            If Not (Trim(Mid(seriline, 70, 1)) = "" Or Trim(Mid(seriline, 71, 1)) = "" Or Trim(Mid(seriline, 72, 1)) = "" Or Trim(Mid(seriline, 73, 1)) = "" Or Trim(Mid(seriline, 74, 1)) = "" Or Trim(Mid(seriline, 75, 1)) = "" Or Trim(Mid(seriline, 76, 1)) = "" Or Trim(Mid(seriline, 77, 1)) = "") Then
                                lcDOBD = Mid(seriline, 70, 2)
                                lcDOBM = Mid(seriline, 72, 2)
                                lcDOBY = Mid(seriline, 74, 4)
                            Else
                                lcDOBD = "00"
                                lcDOBM = "00"
                                lcDOBY = "0000"
                            End If
                            lclastid = Trim(Mid(seriline, 15, 18))
                        End If
                        ' Reset so the next line's title search starts fresh.
                        loopcnt = 0
                        gfd = 0
                        ssql = ""
                        ' Family code '0' marks a customer not yet linked to a family; the family
                        ' build after the loop selects on it. The four contact fields are stored
                        ' as '0', and the birth date as "DD/MM/YYYY".
                        ssql = "insert into CustomerMaster (CustomerFamilyCode,CustomerNameTitle,CustomerName, CustomerAdd01,"
                        ssql = ssql & "CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandlIneNumber,"
                        ssql = ssql & "CustomerEmailid, CustomerFaxNumber, CustomerDOB) values ("
                        ssql = ssql & "'" & "0" & "',"
                        ssql = ssql & "'" & lcname_title & "',"
                        If lcname <> "" Then
                            ssql = ssql & "'" & lcname & "',"
                        Else
                            ssql = ssql & "'" & lclastid & "',"
                        End If
                        ssql = ssql & "'" & lcadd1 & "',"
                        ssql = ssql & "'" & lcadd2 & "',"
                        ssql = ssql & "'" & lccity & "',"
                        ' Val turns a blank or non-numeric pincode into 0.
                        ssql = ssql & Val(lcpincode) & ","
                        ssql = ssql & "'" & "0" & "',"
                        ssql = ssql & "'" & "0" & "',"
                        ssql = ssql & "'" & "0" & "',"
                        ssql = ssql & "'" & "0" & "',"
                        ssql = ssql & "'" & lcDOBD.ToString & "/" & lcDOBM.ToString & "/" & lcDOBY.ToString & "')"

                        Dim con As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
                        con.Open()
                        Dim CMDGen As OleDb.OleDbCommand = New OleDb.OleDbCommand(ssql, con)
                        ' If the insert fails, the line is skipped before any policy row is
                        ' written.
                        Try
                            CMDGen.ExecuteNonQuery()
                        Catch ex As Exception
                            con.Close()
                            con.Dispose()
                            CMDGen.Dispose()
                            MsgBox(ex.Message)
                            Continue While
                        End Try
                        con.Close()
                        con.Dispose()
                        CMDGen.Dispose()

                        ' The new customer's code is taken as the highest CustomerCode after the
                        ' insert, so this relies on the new row holding that highest code.
                        Dim conMax As New OleDb.OleDbConnection(strConnAgent)
                        Dim strsql As String
                        conMax.Open()
                        strsql = "select max(a.customercode) as lastRecordRead from customermaster a"
                        Dim MyCMD As New OleDb.OleDbCommand(strsql, conMax)
                        Dim rcmd As OleDb.OleDbDataReader
                        rcmd = MyCMD.ExecuteReader()
                        While rcmd.Read
                            lccustcode = rcmd("lastRecordRead")

                        End While
                        conMax.Close()
                        conMax.Dispose()
                        rcmd.Close()
                        MyCMD.Dispose()
                        ' A fixed company name is stored in every imported policy.
                        Dim lcpcode As String = "LIC of India"
                        Dim lcperiod As String = ""

                        ' A premium term of 1 (characters 48–49) gives mode "S". Otherwise the
                        ' letter at column 59 (Y, H, Q or M) picks the mode name, and any other
                        ' letter leaves it empty.
                        If Val(Mid(seriline, 48, 2)) = 1 Then
                            lcperiod = "S"
                        ElseIf UCase(Mid(seriline, 59, 1)) = "Y" Then
                            lcperiod = "Yearly"
                        ElseIf UCase(Mid(seriline, 59, 1)) = "H" Then
                            lcperiod = "Half Yearly"
                        ElseIf UCase(Mid(seriline, 59, 1)) = "Q" Then
                            lcperiod = "Quarterly"
                        ElseIf UCase(Mid(seriline, 59, 1)) = "M" Then
                            lcperiod = "Monthly"
                        End If
                        ' Zero is written as a literal into the 23 numeric columns from
                        ' pmvastedbonus to pmPWByyyy. lcpremiumdue fills the seven text columns
                        ' that follow with empty strings.
                        Dim lcrate As Integer
                        lcrate = 0
                        Dim lcpremiumdue As String = ""


                        ' The first 24 columns take positional "?" parameters, and their order
                        ' must match policyValues item for item. The literal zeros and empty
                        ' strings then fill the remaining columns in list order.
                        Dim strsql2 As String = ""
                        strsql2 = "insert into policymaster (pmcustomercode,pmcustomername,pmcompanyname, "
                        strsql2 = strsql2 & "pmpolicynumber,pmdocdd, pmdocmm, pmdocyyyy, pmdobdd,pmdobmm, pmdobyyyy,"
                        strsql2 = strsql2 & "pmplancode,pmsumassured, pmpolicyterm, pmpremiumterm, "
                        strsql2 = strsql2 & "pmdefermentperiod, pmmode, pmtotalmodalpremium, pmbasicmodalpremium,"
                        strsql2 = strsql2 & "pmfupmm, pmfupyyyy,pmagencycode,pmbranchcode,pmstatuscode,"
                        strsql2 = strsql2 & "pmDevOfficerCode, pmvastedbonus, pmsurrendervalue,"
                        strsql2 = strsql2 & "pmloanvalue, pmMaturityValue,"
                        strsql2 = strsql2 & "pmADBriderSA, pmADBriderpremium, pmADBriderDD, pmADBriderMM, pmADBriderYYYY,"
                        strsql2 = strsql2 & "pmTRSA, pmTRpremium, pmTRDD, pmTRMM, pmTRYYYY,"
                        strsql2 = strsql2 & "pmCIRsa, pmCIRpremium, pmCIRDD, pmCIRMM, pmCIRYYYY,"
                        strsql2 = strsql2 & "pmPWBpremium, pmPWBdd, pmPWBmm, pmPWByyyy,"
                        strsql2 = strsql2 & "pmPolicyType,pmNominee,pmNomineeRelationship,pmAppointee,"
                        strsql2 = strsql2 & "pmminorLAname,pmAGeProof, PMcalcDate) values ("
                        strsql2 = strsql2 & "?,?,?,"

                        strsql2 = strsql2 & "?,?,?,"

                        strsql2 = strsql2 & "?,?,?,"
                        strsql2 = strsql2 & "?,?,"

                        strsql2 = strsql2 & "?,?,?,"

                        strsql2 = strsql2 & "?,?,?,"
                        strsql2 = strsql2 & "?,?,?,?,?,?,?,"
                        strsql2 = strsql2 & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & ","
                        strsql2 = strsql2 & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & ","
                        strsql2 = strsql2 & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & ","
                        strsql2 = strsql2 & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & ","
                        strsql2 = strsql2 & lcrate & "," & lcrate & "," & lcrate & "," & lcrate & ",'"
                        strsql2 = strsql2 & lcpremiumdue & "','" & lcpremiumdue & "','" & lcpremiumdue & "','" & lcpremiumdue & "','"
                        strsql2 = strsql2 & lcpremiumdue & "','" & lcpremiumdue & "','" & lcpremiumdue & "')"

                        ' Ten digits stored in hundredths: "0000123450" becomes 1234.5. The same
                        ' value fills both the total and the basic modal premium.
                        Dim lcmodalpremium As Double = Val(Mid(seriline, 60, 10)) / 100
                        ' Positions used: policy number 6–14; commencement day, month and year
                        ' 35–36, 37–38 and 39–42; plan 43–45; sum assured 50–58. Characters 46–47
                        ' fill both policy term and deferment period, and 48–49 fill premium term.
                        ' FUP month and year are 78–79 and 80–83; then come agency code 243–250,
                        ' branch 1–4, status 33–34 and development officer 251–258.
                        Dim policyValues As Object() = New Object() { _
                            Trim(lccustcode.ToString), lcname, lcpcode, _
                            Mid(seriline, 6, 9), Mid(seriline, 35, 2), Mid(seriline, 37, 2), _
                            Mid(seriline, 39, 4), lcDOBD, lcDOBM, _
                            lcDOBY, Mid(seriline, 43, 3), _
                            Mid(seriline, 50, 9), Mid(seriline, 46, 2), Mid(seriline, 48, 2), _
                            Mid(seriline, 46, 2), lcperiod, lcmodalpremium, _
                            lcmodalpremium, Mid(seriline, 78, 2), Mid(seriline, 80, 4), Mid(seriline, 243, 8), Mid(seriline, 1, 4), Mid(seriline, 33, 2), Mid(seriline, 251, 8)}

                        Dim con1 As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
                        con1.Open()
                        Dim CMDGen1 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql2, con1)
                        ' OleDb ignores the "?" names and binds parameters strictly by the order
                        ' they are added.
                        For Each policyValue As Object In policyValues
                            CMDGen1.Parameters.AddWithValue("?", policyValue)
                        Next
                        Try
                            CMDGen1.ExecuteNonQuery()

                        Catch ex As Exception
                            con1.Close()
                            con1.Dispose()
                            MsgBox(ex.Message)
                            Continue While
                        End Try
                        ' Value is set to 0 just before the check, so it always becomes xcnt + 1,
                        ' the number of lines finished including this one.
                        ProgressBar1.Maximum = xCount
                        ProgressBar1.Minimum = 0
                        ProgressBar1.Value = 0
                        con1.Close()
                        con1.Dispose()
                        If ProgressBar1.Value <= xcnt Then
                            ProgressBar1.Value = xcnt + 1
                        Else
                            ProgressBar1.Value = ProgressBar1.Value + 1
                        End If

                        ' Only fully imported lines are counted. A message appears at every 5000
                        ' up to 60000.
                        xcnt = xcnt + 1
                        If xcnt = 5000 Or xcnt = 10000 Or xcnt = 15000 Or xcnt = 20000 Or xcnt = 25000 Or xcnt = 30000 Or xcnt = 35000 Or xcnt = 40000 Or xcnt = 45000 Or xcnt = 50000 Or xcnt = 55000 Or xcnt = 60000 Then
                            MsgBox(xcnt & " Records Transfered")
                        End If

                    End While
                End If
                End Using
                MsgBox("Total No Of Records in Policy Master And Customer Master is " & xcnt)
                ' Each customer with family code '0' gets one family row, and its CustomerCode is
                ' parked in FamilyFaxNumber as a join key. The update then copies the new family
                ' code back into the customer by matching that key. Clearing the fax numbers must
                ' run last, or the link would be lost. Choosing Cancel skips this step, but the
                ' success message still appears.
                If MsgBox("Building Family Master", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical) = MsgBoxResult.Ok Then
                    Dim ConAdd As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
                    Dim strsql2 As String
                    strsql2 = "insert into Familymaster( FamilyMF, FamilyNameTitle, FamilyMU, FamilyName, FamilyAdd01, FamilyStreetCol, FamilyCity, FamilyPinCode, FamilyMobileNumber, FamilyLandLineNumber, FamilyEmailId, FamilyFaxNumber) "
                    strsql2 = strsql2 & " Select  CustomerMF, CustomerNameTitle, CustomerMU, CustomerName, CustomerAdd01, CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandLineNumber, CustomerEmailId,CustomerCode from CustomerMaster where CustomerFamilyCode='0'"
                    ConAdd.Open()
                    Dim CMDAdd As New OleDb.OleDbCommand(strsql2, ConAdd)
                    CMDAdd.ExecuteNonQuery()

                    Dim CMDAdd1 As New OleDb.OleDbCommand("update customermaster a, familymaster b  set a.CustomerFamilyCode=cstr(b.familycode)  where cstr(a.customercode)=b.FamilyFaxNumber", ConAdd)
                    CMDAdd1.ExecuteNonQuery()

                    Dim CMDAdd2 As New OleDb.OleDbCommand("update familymaster set FamilyFaxNumber=''", ConAdd)
                    CMDAdd2.ExecuteNonQuery()

                    ConAdd.Close()
                End If


                MsgBox("Data has been Saved Successfully...", MsgBoxStyle.Information, strCompany)
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmd_import_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_import.Click
        Call import_data()
    End Sub
End Class
