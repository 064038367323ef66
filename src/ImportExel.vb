' Loads policy rows from a fixed Excel workbook in the Other folder under the application
' directory into a grid, then walks the grid and writes a customer row and a policy row to the
' agent database for each policy number not already stored. The import button fills the grid
' through EmptyMasters, and Button1 then runs TotalClosedPolicy, so the grid must be loaded first
' or the loop has no rows to read. For each row, FindIfPolicyMasterExists sets the shared
' PolicyExists field, which the loop reads right after. BuildNewCusMaster and BuildNewPolMaster
' then insert the pair, and the latter deletes the customer again if its own insert fails. Each
' database helper opens its own connection on strConnAgent rather than sharing one.
Imports Perfect_Agent_Plus.PerFectNew

Public Class ImportExel
    ''' <summary>
    ''' Set by findHighestCC to the largest customer code in customermaster after
    ''' BuildCustomerMaster inserts a row.
    ''' </summary>
    Dim HighestCC As Integer
    ''' <summary>
    ''' Written by FindIfPolicyMasterExists and read by TotalClosedPolicy straight after the call,
    ''' so each lookup must come just before its check.
    ''' </summary>
    Dim PolicyExists As Boolean

    Dim count As Integer
    Private Sub LICDATA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        count = 0

        ' When CountAgency returns zero the form loads without filling the agency combo, and the
        ' import then takes its empty text as the agency code.
        If CountAgency() = 0 Then Exit Sub

        FillAgeents(GDComboAgencyCode)

    End Sub
    Private Sub EmptyMasters()
        ' HDR=Yes makes the first sheet row the column headers, so grid row 0 is the first data
        ' row. IMEX=1 makes the ACE provider read mixed-type columns as text.
        Dim cs As String = String.Format(
       "Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Extended Properties=""Excel 12.0;HDR=Yes;IMEX=1""",
        Application.StartupPath & "/Other/ExcelPolicy.xls")

        ' Only the sheet named Sheet1 is read. TotalClosedPolicy reads its columns by position 0
        ' to 17, so the sheet's column order must match those indexes.
        Dim sql As String = "SELECT * FROM [Sheet1$];"
        Dim ds As New DataSet
        Dim da As New OleDb.OleDbDataAdapter(sql, cs)
        ' The empty Catch means a missing provider, a locked file or a missing sheet leaves the
        ' grid as it was and shows no message.
        Try
            da.Fill(ds)
            Dim dt As DataTable = ds.Tables(0)
            DataGridView1.DataSource = dt
        Catch
        End Try
    End Sub

    Private Sub cmd_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_import.Click
        ' Both the missing folder and the missing file give the same message, and the grid is only
        ' reloaded when the file exists.
        If System.IO.Directory.Exists(Application.StartupPath & "/Other/") = True Then
            If System.IO.File.Exists(Application.StartupPath & "/Other/ExcelPolicy.xls") = True Then
                EmptyMasters()
            Else
                MsgBox("File Not Found.........", MsgBoxStyle.Information, m.strCompany)
            End If
        Else
            MsgBox("File Not Found.........", MsgBoxStyle.Information, m.strCompany)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Imports whatever rows the grid holds now, so the workbook must be loaded with cmd_import
        ' first.
        TotalClosedPolicy()

    End Sub
    ''' <summary>
    ''' Keeps only the digits and returns them as a number: "Rs 12,500.50" gives 1250050,
    ''' "012345678" gives 12345678, and text with no digits gives 0. Val yields a Double, so more
    ''' than 9,223,372,036,854,775,807 overflows the Long.
    ''' </summary>
    Private Function NumVal(ByVal a As String)
        ' The function is declared without a return type, so the Long comes back as Object.
        ' TotalClosedPolicy assigns it to String variables, turning 12345678 into "12345678".
        Dim w As String
        Dim num As Long
        w = New Text.RegularExpressions.Regex("\D").Replace(a, String.Empty)

        If w = "" Then
            num = 0
        Else
            num = Val(w)
        End If
        Return num
    End Function
    Private Sub TotalClosedPolicy()

        Dim zCount As Integer = 0
        Dim c, add1, add2, add3, Email, CDOB, CMOb, CN As String
        Dim i As Integer
        ' The loop variable i is declared outside the loop so the L0 report can still name the row
        ' that raised an error.
        For i = 0 To DataGridView1.Rows.Count - 1
            Dim n As String = ""
            ' An empty first cell skips the row. The On Error statement only arms the jump to L0
            ' for any later error in the method; it does not leave the loop.
            If IsDBNull(DataGridView1.Rows(i).Cells(0).Value) = True Then
                On Error GoTo L0
            Else
                n = DataGridView1.Rows(i).Cells(0).Value  ' 1st cell contains policy number

                ' The length is tested on the raw cell text before digits are extracted, so
                ' "12-345678" (9 characters) is accepted while "12345678" is skipped.
                If Len(n) < 9 Then
                    On Error GoTo L0
                Else
                    ' Each of columns 1 to 17 falls back to a default when its cell is DBNull: " "
                    ' for text, "0" for numbers, and "00/00/0000" for dates. The non-null cell
                    ' values are converted to String by the assignment.
                    If IsDBNull(DataGridView1.Rows(i).Cells(1).Value) = True Then
                        CN = " "
                    Else
                        CN = DataGridView1.Rows(i).Cells(1).Value
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(2).Value) = True Then
                        add1 = " "
                    Else
                        add1 = DataGridView1.Rows(i).Cells(2).Value
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(3).Value) = True Then
                        add2 = " "
                    Else
                        add2 = DataGridView1.Rows(i).Cells(3).Value
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(4).Value) = True Then
                        add3 = " "
                    Else
                        add3 = DataGridView1.Rows(i).Cells(4).Value
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(5).Value) = True Then
                        Email = " "
                    Else
                        Email = DataGridView1.Rows(i).Cells(5).Value
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(6).Value) = True Then
                        CMOb = " "
                    Else
                        CMOb = DataGridView1.Rows(i).Cells(6).Value
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(7).Value) = True Then
                        CDOB = "00/00/0000"
                    Else
                        CDOB = DataGridView1.Rows(i).Cells(7).Value
                    End If

                    Dim CPN, CPT, CPPT, CSA, CMode, CPre, CDOC, CFUP As String
                    If IsDBNull(DataGridView1.Rows(i).Cells(8).Value) = True Then
                        CPN = "0"
                    Else
                        CPN = DataGridView1.Rows(i).Cells(8).Value   'plan number
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(9).Value) = True Then
                        CPT = "0"
                    Else
                        CPT = DataGridView1.Rows(i).Cells(9).Value   'policy term
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(10).Value) = True Then
                        CPPT = "0"
                    Else
                        CPPT = DataGridView1.Rows(i).Cells(10).Value  'premium paying term
                    End If

                    If IsDBNull(DataGridView1.Rows(i).Cells(11).Value) = True Then
                        CSA = "0"
                    Else
                        CSA = DataGridView1.Rows(i).Cells(11).Value   'sum assured
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(12).Value) = True Then
                        CMode = "0"
                    Else
                        CMode = DataGridView1.Rows(i).Cells(12).Value  'mode
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(13).Value) = True Then
                        CPre = "0"
                    Else
                        CPre = DataGridView1.Rows(i).Cells(13).Value   'premium
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(14).Value) = True Then
                        CDOC = "00/00/0000"
                    Else
                        CDOC = DataGridView1.Rows(i).Cells(14).Value   'date of commencement
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(15).Value) = True Then
                        CFUP = "00/00/0000"
                    Else
                        CFUP = DataGridView1.Rows(i).Cells(15).Value   'first unpaid premium
                    End If

                    Dim fam, FCode As String
                    If IsDBNull(DataGridView1.Rows(i).Cells(16).Value) = True Then
                        fam = " "
                    Else
                        fam = DataGridView1.Rows(i).Cells(16).Value
                    End If
                    If IsDBNull(DataGridView1.Rows(i).Cells(17).Value) = True Then
                        FCode = " "
                    Else
                        FCode = DataGridView1.Rows(i).Cells(17).Value
                    End If

                    Dim aterm, pno, tterm, tppt, sa, xmode, xdoc, xfup, pre, aCode, term, ppt, mode As String

                    ' From here n holds only digits without leading zeros, so "012345678" is
                    ' looked up and stored as "12345678".
                    n = NumVal(n)  'policy number
                    c = UCase(CN)  'customer name
                    aterm = NumVal(CPT)  'acc term
                    pno = NumVal(CPN) 'plan number
                    tterm = NumVal(CPT)
                    tppt = NumVal(CPPT)
                    ' Keeps digits and dots and trims outer dots before Val. "Rs. 1,00,000.50"
                    ' becomes ".100000.50", then "100000.50", then 100000.5, which is stored as
                    ' "100000.5".
                    sa = Val(New Text.RegularExpressions.Regex("[^\d.]").Replace(CSA, String.Empty).Trim("."c))  'sum assured
                    xmode = CMode
                    xdoc = CDOC
                    xfup = CFUP
                    pre = NumVal(CPre) 'premium amount

                    ' The agency code comes from the combo at import time, so every row in one run
                    ' gets the same agency.
                    aCode = GDComboAgencyCode.Text        'agency Code
                    add1 = UCase(add1)                          'customer add1
                    add2 = UCase(add2)                          'customer add 2
                    add3 = UCase(add3)                          'customer add 3

                    term = NumVal(CPT)      'policy term
                    ppt = NumVal(CPPT)      'premium paying term
                    ' This value reaches BuildNewPolMaster as the StatusCode parameter, so every
                    ' imported policy gets status "3".
                    mode = "3"
                    ' When the term cell has no digits, NumVal gives "0", and term and premium
                    ' paying term then fall back to the raw cell text, for example "0" for an
                    ' empty cell.
                    If term = "0" Or term = "" Then
                        term = CPT
                        ppt = CPPT
                    End If
                    Dim YEar As Integer = 2000
                    Dim matdo As String = "00/00/0000"
                    ' Assumes dd/mm/yyyy with two-digit day and month: "15/06/2010" with term "20"
                    ' gives year 2030 and maturity "15/06/2030". The empty-cell default
                    ' "00/00/0000" keeps the maturity "00/00/0000". Val
                    ' reads only leading digits, so "20 yrs" counts as 20.
                    If CDOC = "" Or CDOC = "0" Or CDOC = "00/00/0000" Then
                    Else
                        YEar = Val(Mid(CDOC, 7, 4)) + Val(CPT)
                        matdo = Mid(CDOC, 1, 2) & "/" & (Mid(CDOC, 4, 2)) & "/" & YEar
                    End If

                    Dim CustomersCode, PolCode As String
                    CustomersCode = ""  'Count from the database
                    PolCode = ""     'Set a constant

                    ' The lookup uses the digit-only number, so a sheet value differing only in
                    ' punctuation or leading zeros counts as already stored and is not inserted
                    ' again.
                    FindIfPolicyMasterExists(n)
                    If PolicyExists = False Then
                        CustomersCode = Common.CountNextValue("NewCustomarMaster")
                        ' Replaces every "CU" in the customer code with "PC", so "CU0012" gives
                        ' policy code "PC0012" and the two codes share their numeric part.
                        PolCode = Replace(CustomersCode, "CU", "PC")
                        ' The two inserts use separate connections with no transaction. If the
                        ' policy insert fails, the customer row is removed again and the error
                        ' goes to the handler, if one is set.
                        BuildNewCusMaster(CustomersCode, PolCode, c, add1, add2, add3)
                        ' The mode and premium are passed as the raw cell text in CMode and CPre,
                        ' not the NumVal results. The doc, birth and first unpaid dates are passed
                        ' as read from the sheet.
                        BuildNewPolMaster(n, PolCode, CustomersCode, c, CDOC, CDOB, matdo, CFUP, pno, sa, term, ppt, CMode, CPre, aCode, aterm, mode)
                    End If
                    ' The + between label text and 1 is numeric addition in VB, so the label
                    ' counts every row that passed the length check, including policies that
                    ' already existed.
                    Label3.Text = Label3.Text + 1 'This will give one to each entry in the GD
                End If
            End If
        Next
' Reached both when the loop ends and on any error after a handler is set; an error is reported
' in place of "Process Completed".
L0:
        ' The progress bar is hidden here. It is only stepped and shown by BuildPolicyMaster.
        PB01.Visible = False
        If Err.Number <> 0 Then
            ' i + 1 counts grid rows from one. Because HDR=Yes uses the header row, this is sheet
            ' row i + 2.
            MsgBox("Row " & (i + 1) & ": " & Err.Description, MsgBoxStyle.Critical, u.strCompany)
        Else
            MsgBox("Process Completed", MsgBoxStyle.Information, u.strCompany)
        End If
    End Sub
    Private Sub BuildNewCusMaster(ByVal CusCode As String, ByVal PolCode As String, ByVal CusName As String, ByVal Add1 As String, ByVal Add2 As String, ByVal Add3 As String)
        Dim strSQL As String
        ' Only the code pair and name go to NewCustomarMaster. The address values the caller
        ' passes are not part of this insert.
        strSQL = "insert into NewCustomarMaster (CusCode, PolCode, CusName)" & "values("
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?)"

        Dim OleDbConn As New OleDb.OleDbConnection(strConnAgent)
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OleDbConn)
        ' Appending "" turns a Nothing argument into an empty string, so each positional parameter
        ' carries a string value. The AddWithValue order must match the ? order, since OleDb
        ' ignores the names.
        OleDbCOMM.Parameters.AddWithValue("@CusCode", CusCode & "")
        OleDbCOMM.Parameters.AddWithValue("@PolCode", PolCode & "")
        OleDbCOMM.Parameters.AddWithValue("@CusName", CusName & "")
        ' The Finally block closes the connection even when the insert throws, and the exception
        ' still reaches the caller.
        Try
            OleDbCOMM.ExecuteNonQuery()
        Finally
            OleDbCOMM.Dispose()
            OleDbCOMM = Nothing
            OleDbConn.Close()
            OleDbConn.Dispose()
            OleDbConn = Nothing
        End Try
    End Sub
    Private Sub BuildNewPolMaster(ByVal polNo As String, ByVal PolCode As String, ByVal CusCode As String, ByVal CusName As String, ByVal DOC As String, ByVal DOB As String, ByVal MatDate As String, ByVal FUP As String, ByVal PlanNo As String, ByVal SA As String, ByVal NTerm As String, ByVal NPPT As String, ByVal Mode As String, ByVal Premium As String, ByVal Agent As String, ByVal AcTerm As String, ByRef Statuss As String)
        Dim strSQL As String
        ' The family, company and sub-agent codes are fixed as FA0, CO0 and SA0 in the SQL text,
        ' so they take no parameters. The 18 parameters below must follow the remaining columns in
        ' order.
        strSQL = "insert into NewPolicyMaster (PolicyNumber, PolCode, CusCode, CusFamilyCode, CusCompanyCode, CusSubAgentCode, CusName, DOC, DOB, DOM, FUP, PlanCode, SumAssured, Term, PPT, Mode, Premium, PremiumTax, StatusCode, AgencyCode, AccTerm)" & "values("
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "'" & "FA0" & "',"
        strSQL = strSQL & "'" & "CO0" & "',"
        strSQL = strSQL & "'" & "SA0" & "',"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?)"

        Dim OleDbConn As New OleDb.OleDbConnection(strConnAgent)
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OleDbConn)
        OleDbCOMM.Parameters.AddWithValue("@PolicyNumber", polNo & "")
        OleDbCOMM.Parameters.AddWithValue("@PolCode", PolCode & "")
        OleDbCOMM.Parameters.AddWithValue("@CusCode", CusCode & "")
        OleDbCOMM.Parameters.AddWithValue("@CusName", CusName & "")
        OleDbCOMM.Parameters.AddWithValue("@DOC", DOC & "")
        OleDbCOMM.Parameters.AddWithValue("@DOB", DOB & "")
        OleDbCOMM.Parameters.AddWithValue("@DOM", MatDate & "")
        OleDbCOMM.Parameters.AddWithValue("@FUP", FUP & "")
        OleDbCOMM.Parameters.AddWithValue("@PlanCode", PlanNo & "")
        OleDbCOMM.Parameters.AddWithValue("@SumAssured", SA & "")
        OleDbCOMM.Parameters.AddWithValue("@Term", NTerm & "")
        OleDbCOMM.Parameters.AddWithValue("@PPT", NPPT & "")
        OleDbCOMM.Parameters.AddWithValue("@Mode", Mode & "")
        OleDbCOMM.Parameters.AddWithValue("@Premium", Premium & "")
        ' PremiumTax receives the same premium text as Premium.
        OleDbCOMM.Parameters.AddWithValue("@PremiumTax", Premium & "")
        OleDbCOMM.Parameters.AddWithValue("@StatusCode", Statuss & "")
        OleDbCOMM.Parameters.AddWithValue("@AgencyCode", Agent & "")
        OleDbCOMM.Parameters.AddWithValue("@AccTerm", AcTerm & "")
        Try
            OleDbCOMM.ExecuteNonQuery()
        Catch
            ' The customer row added just before is deleted by its code and the original error is
            ' rethrown. If the delete itself throws, that exception replaces the original.
            RemoveNewCusMaster(CusCode)
            Throw
        Finally
            OleDbCOMM.Dispose()
            OleDbCOMM = Nothing
            OleDbConn.Close()
            OleDbConn.Dispose()
            OleDbConn = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row carrying that customer code. Using blocks dispose the command and
    ''' connection even if the delete fails.
    ''' </summary>
    Private Sub RemoveNewCusMaster(ByVal CusCode As String)
        Using OleDbConn As New OleDb.OleDbConnection(strConnAgent)
            OleDbConn.Open()
            Using OleDbCOMM As New OleDb.OleDbCommand("delete from NewCustomarMaster where CusCode=?", OleDbConn)
                OleDbCOMM.Parameters.AddWithValue("@CusCode", CusCode & "")
                OleDbCOMM.ExecuteNonQuery()
            End Using
        End Using
    End Sub


    Private Sub BuildPolicyMaster(ByVal PComboAgencyCode As String, ByVal PCname As String, ByVal PCPolNo As String, ByVal PCPlan As String, ByVal PCTerm As String, ByVal PCPPT As String, ByVal PCMode As String, ByVal PCPremium As String, ByVal PCSA As String, ByVal PDOBD As String, ByVal PDOBM As String, ByVal PDOBY As String, ByVal PDOCD As String, ByVal PDOCM As String, ByVal PDOCY As String, ByVal PFUPM As String, ByVal PFUPY As String, ByVal PCAgeProof As String, ByVal PtxtNominee As String, ByVal PtxtNomineeRelationship As String)
        ' Each call advances the progress bar one step, and it restarts from zero once it reaches
        ' 100.
        PB01.Visible = True
        PB01.PerformStep()
        If PB01.Value = 100 Then
            PB01.Value = 0
        End If
        ' Only the first character of the mode is tested, and it is case-sensitive. "Yly" becomes
        ' "Yearly", both "M…" and "E…" become "Monthly", and "y" or other letters pass through
        ' unchanged.
        If Mid(PCMode, 1, 1) = "Y" Then
            PCMode = "Yearly"
        End If
        If Mid(PCMode, 1, 1) = "H" Then
            PCMode = "Half Yearly"
        End If
        If Mid(PCMode, 1, 1) = "Q" Then
            PCMode = "Quarterly"
        End If
        If Mid(PCMode, 1, 1) = "M" Then
            PCMode = "Monthly"
        End If
        If Mid(PCMode, 1, 1) = "E" Then
            PCMode = "Monthly"
        End If
        If Mid(PCMode, 1, 1) = "S" Then
            PCMode = "Single"
        End If
        ' Empty text fields become a single space and empty numeric parts become "0", so no column
        ' receives an empty string and every Val below has input.
        If PComboAgencyCode = "" Then
            PComboAgencyCode = " "
        End If
        If PCname = "" Then
            PCname = " "
        End If
        If PCPolNo = "" Then
            PCPolNo = " "
        End If
        If PCPlan = "" Then
            PCPlan = " "
        End If
        If PCTerm = "" Then
            PCTerm = "0"
        End If
        If PCPPT = "" Then
            PCPPT = "0"
        End If
        If PCMode = "" Then
            PCMode = " "
        End If
        If PCPremium = "" Then
            PCPremium = "0"
        End If
        If PCSA = "" Then
            PCSA = "0"
        End If
        If PDOBD = "" Then
            PDOBD = "0"
        End If
        If PDOBM = "" Then
            PDOBM = "0"
        End If
        If PDOBY = "" Then
            PDOBY = "0"
        End If
        If PDOCD = "" Then
            PDOCD = "0"
        End If
        If PDOCM = "" Then
            PDOCM = "0"
        End If
        If PDOCY = "" Then
            PDOCY = "0"
        End If
        If PFUPM = "" Then
            PFUPM = "0"
        End If
        If PFUPY = "" Then
            PFUPY = "0"
        End If

        If PCAgeProof = "" Then
            PCAgeProof = " "
        End If
        If PtxtNominee = "" Then
            PtxtNominee = " "
        End If
        If PtxtNomineeRelationship = "" Then
            PtxtNomineeRelationship = " "
        End If


        '######################################## 
        Dim strSQL As String
        ' Numeric columns are written into the SQL text through Val, which reads only leading
        ' digits, so "12abc" gives 12 and text with no leading digits gives 0. Text columns use ?
        ' placeholders.
        strSQL = "insert into policymaster (PMpolicynumber, PMfupMM, PMfupYYYY, PMsumassured, PMcustomername, PMdocdd, PMdocmm, PMdocyyyy, PMDOBDD, PMDOBMM, PMDOBYYYY, PMAgeProof, PMnominee, PMNomineeRelationship, PMplancode, PMpolicyterm, PMpremiumterm,PMTotalModalPremium, PMMode, AccTerm, DownloadType1, DownloadType2, DownloadType3, DownloadType4, PMstatuscode,PMagencyCode)" & "values("

        strSQL = strSQL & "?,"
        strSQL = strSQL & Val(PFUPM) & ","
        strSQL = strSQL & Val(PFUPY) & ","
        strSQL = strSQL & Val(PCSA) & ","
        strSQL = strSQL & "?,"
        strSQL = strSQL & Val(PDOCD) & ","
        strSQL = strSQL & Val(PDOCM) & ","
        strSQL = strSQL & Val(PDOCY) & ","
        strSQL = strSQL & Val(PDOBD) & ","
        strSQL = strSQL & Val(PDOBM) & ","
        strSQL = strSQL & Val(PDOBY) & ","
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"


        strSQL = strSQL & "?,"
        strSQL = strSQL & Val(PCTerm) & ","
        strSQL = strSQL & Val(PCPPT) & ","
        strSQL = strSQL & Val(PCPremium) & ","
        strSQL = strSQL & "?,"
        ' AccTerm repeats the policy term. The four DownloadType columns are fixed at 1, 0, 3 and
        ' 3, and the status code is fixed at '21'.
        strSQL = strSQL & Val(PCTerm) & ","
        strSQL = strSQL & Val("1") & ","
        strSQL = strSQL & Val("0") & ","
        strSQL = strSQL & Val("3") & ","
        strSQL = strSQL & Val("3") & ","

        strSQL = strSQL & "'21',?)"
        Dim OleDbConn As New OleDb.OleDbConnection(strConnAgent)
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OleDbConn)
        ' These eight parameters must stay in the order of the ? marks above: policy number, name,
        ' age proof, nominee, relationship, plan, mode, agency.
        OleDbCOMM.Parameters.AddWithValue("@PMpolicynumber", PCPolNo)
        OleDbCOMM.Parameters.AddWithValue("@PMcustomername", PCname)
        OleDbCOMM.Parameters.AddWithValue("@PMAgeProof", PCAgeProof)
        OleDbCOMM.Parameters.AddWithValue("@PMnominee", PtxtNominee)
        OleDbCOMM.Parameters.AddWithValue("@PMNomineeRelationship", PtxtNomineeRelationship)
        OleDbCOMM.Parameters.AddWithValue("@PMplancode", PCPlan)
        OleDbCOMM.Parameters.AddWithValue("@PMMode", PCMode)
        OleDbCOMM.Parameters.AddWithValue("@PMagencyCode", PComboAgencyCode)
        ' Nothing is in a Try block here, so if the insert throws, the connection is not closed
        ' before the error leaves the method.
        OleDbCOMM.ExecuteNonQuery()

        OleDbCOMM.Dispose()
        OleDbCOMM = Nothing
        OleDbConn.Close()
        OleDbConn.Dispose()
        OleDbConn = Nothing

    End Sub
    ''' <summary>
    ''' The parameter is untyped, and "" &amp; makes the lookup value a string, so the match is on
    ''' the exact stored text.
    ''' </summary>
    Private Sub FindIfPolicyMasterExists(ByVal xpolicyNumber)
        Dim strSQL As String
        strSQL = "select PolicyNumber from NewPolicyMaster where PolicyNumber=?"
        Dim OLeDBConn As New OleDb.OleDbConnection(strConnAgent)
        If OLeDBConn.State = ConnectionState.Closed Then OLeDBConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OLeDBConn)
        OleDbCOMM.Parameters.AddWithValue("@PolicyNumber", "" & xpolicyNumber)
        Dim obj As OleDb.OleDbDataReader
        obj = OleDbCOMM.ExecuteReader

        ' HasRows is true when the query returned any row, whatever Read returned. Closing the
        ' connection below also ends the reader.
        obj.Read()
        If Not obj.HasRows Then
            PolicyExists = False
        Else
            PolicyExists = True
        End If

        OleDbCOMM.Dispose()
        OleDbCOMM = Nothing
        OLeDBConn.Close()
        OLeDBConn.Dispose()
        OLeDBConn = Nothing

    End Sub
    ''' <summary>
    ''' Blank values become a single space, and an assembled date of only separators ("//") becomes
    ''' the blank mask "  /  /    ". The marriage date is always stored as that mask.
    ''' </summary>
    Private Sub BuildCustomerMaster(ByVal xname As String, ByVal add1 As String, ByVal add2 As String, ByVal add3 As String, ByVal CDOB As String, ByVal CMOb As String, ByVal CEMAIL As String)
        Dim strSQL As String = ""
        If xname = "" Then
            xname = " "
        End If
        If add1 = "" Then
            add1 = " "
        End If
        If add2 = "" Then
            add2 = " "
        End If
        If add3 = "" Then
            add3 = " "
        End If
        If CDOB = "//" Then
            CDOB = "  /  /    "
        End If
        If CMOb = "" Then
            CMOb = " "
        End If
        If CEMAIL = "" Then
            CEMAIL = " "
        End If
        strSQL = "insert into CustomerMaster (CustomerFamilyCode,CustomerMF,CustomerNameTitle,CustomerReligion,CustomerName, CustomerAdd01,"
        strSQL = strSQL & "CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandlIneNumber,"
        strSQL = strSQL & "CustomerEmailid, CustomerFaxNumber, CustomerMU,customerMarriagedate, CustomerDOB) values ("
        strSQL = strSQL & "'" & "0" & "'," 'familyCode
        strSQL = strSQL & "'" & "" & "',"
        strSQL = strSQL & "'" & "" & "',"
        strSQL = strSQL & "'" & "" & "',"

        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "?,"
        ' The pin code column is written as the literal 0, and the landline, fax and MU columns as
        ' empty strings. Only the seven ? marks take parameters, in the order added below.
        strSQL = strSQL & 0 & ","
        strSQL = strSQL & "?,"
        strSQL = strSQL & "'" & "" & "',"
        strSQL = strSQL & "?,"
        strSQL = strSQL & "'" & "" & "',"
        strSQL = strSQL & "'" & "" & "',"
        strSQL = strSQL & "'" & "  /  /    " & "',"
        strSQL = strSQL & "?)"

        Dim OleDbConn As New OleDb.OleDbConnection(strConnAgent)
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OleDbConn)
        OleDbCOMM.Parameters.AddWithValue("@CustomerName", "" & xname)
        OleDbCOMM.Parameters.AddWithValue("@CustomerAdd01", add1)
        OleDbCOMM.Parameters.AddWithValue("@CustomerStreetCol", add2)
        OleDbCOMM.Parameters.AddWithValue("@CustomerCity", add3)
        OleDbCOMM.Parameters.AddWithValue("@CustomerMobileNumber", CMOb)
        OleDbCOMM.Parameters.AddWithValue("@CustomerEmailid", CEMAIL)
        OleDbCOMM.Parameters.AddWithValue("@CustomerDOB", CDOB & "")
        OleDbCOMM.ExecuteNonQuery()

        OleDbCOMM.Dispose()
        OleDbCOMM = Nothing
        OleDbConn.Close()
        OleDbConn.Dispose()
        OleDbConn = Nothing
        ' Runs after the insert so HighestCC holds the largest code, which includes the row just
        ' added.
        findHighestCC()

    End Sub
    Private Sub findHighestCC()
        Dim strSQL As String
        strSQL = "select max(customercode) as HCC from customermaster"
        Dim OleDbConn As New OleDb.OleDbConnection(strConnAgent)
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OleDbConn)
        Dim obj As OleDb.OleDbDataReader
        obj = OleDbCOMM.ExecuteReader


        obj.Read()
        ' max returns NULL on an empty table, and converting that DBNull to the Integer field
        ' throws.
        HighestCC = obj("HCC")
        OleDbConn.Close()
        OleDbConn.Dispose()
        OleDbConn = Nothing
        OleDbCOMM.Dispose()
        OleDbCOMM = Nothing

    End Sub

    ''' <summary>
    ''' The HighestCC parameter hides the form field of the same name, so the value the caller
    ''' passes is what gets written.
    ''' </summary>
    Private Sub UpdateCCinPolMaster(ByVal xpolnumber, ByVal HighestCC)
        Dim strSQL As String
        strSQL = "update policymaster set PMcustomercode=? where pmpolicynumber =?"
        Dim OleDbConn As New OleDb.OleDbConnection(strConnAgent)
        If OleDbConn.State = ConnectionState.Closed Then OleDbConn.Open()
        Dim OleDbCOMM As New OleDb.OleDbCommand(strSQL, OleDbConn)
        ' The customer code is added before the policy number because OleDb fills the ? marks in
        ' the order the parameters are added.
        OleDbCOMM.Parameters.AddWithValue("@PMcustomercode", "" & HighestCC)
        OleDbCOMM.Parameters.AddWithValue("@pmpolicynumber", "" & xpolnumber)
        OleDbCOMM.ExecuteNonQuery()

        OleDbCOMM.Dispose()
        OleDbCOMM = Nothing
        OleDbConn.Close()
        OleDbConn.Dispose()
        OleDbConn = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If System.IO.Directory.Exists(Application.StartupPath & "/Other/") = True Then
            If System.IO.File.Exists(Application.StartupPath & "/Other/ExcelPolicy.xls") = True Then
                ' Opens the workbook with the program Windows associates with .xls files, so it
                ' can be edited before importing.
                System.Diagnostics.Process.Start(Application.StartupPath & "/Other/ExcelPolicy.xls")
            Else
                MsgBox("File Not Found.........", MsgBoxStyle.Information, m.strCompany)
            End If

        Else
            MsgBox("File Not Found.........", MsgBoxStyle.Information, m.strCompany)
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
