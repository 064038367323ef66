' Copies policy and customer records from the PolicyMaster and CustomerMaster tables into
' NewPolicyMaster and NewCustomarMaster when the form loads, then deletes all rows from the
' PolicyMaster and CustomerMaster tables reached through m.strConnXLDB. The load handler first
' stages every PolicyMaster row in DataGridView1, with dates joined as dd/mm/yyyy strings. It then
' fills each staged row's address and contact cells from CustomerMaster by customer code. Finally
' it walks the grid and, for each policy number not yet in NewPolicyMaster, takes a new code from
' Common.CountNextValue and inserts one policy row and one customer row. FindIfPolicyMasterExists
' reports through the PolicyExists field, so it must run immediately before that field is read,
' and NullSt and NullInt replace empty strings with placeholder values before each insert.
Imports System
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.OleDb
Imports System.Management
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft

Public Class olddata
    ''' <summary>
    ''' Set only by FindIfPolicyMasterExists and read by the load loop straight after each call. It
    ''' holds the answer for the last policy number checked, so any other call in between would
    ''' change what the loop sees.
    ''' </summary>
    Dim PolicyExists As Boolean

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Runs the transfer in three passes over DataGridView1: load policies, merge customer details,
    ''' then insert missing policies. The grid is the only store between passes, and later passes
    ''' read values back by fixed cell index, so every index used here must stay in line with the
    ''' column layout set up above.
    ''' </summary>
    Private Sub olddata_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The column count must match the 36 values passed to Rows.Add and the fixed cell indices
        ' used below.
        DataGridView1.ColumnCount = 36

        DataGridView1.Columns(0).HeaderText = "PolicyNo" : DataGridView1.Columns(0).Width = 80
        DataGridView1.Columns(1).HeaderText = "CusName" : DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).HeaderText = "AccTerm" : DataGridView1.Columns(2).Width = 80
        DataGridView1.Columns(3).HeaderText = "PlanNo" : DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).HeaderText = "Term" : DataGridView1.Columns(4).Width = 80
        DataGridView1.Columns(5).HeaderText = "PPT" : DataGridView1.Columns(5).Width = 80
        DataGridView1.Columns(6).HeaderText = "SumA" : DataGridView1.Columns(6).Width = 80
        DataGridView1.Columns(7).HeaderText = "Mode" : DataGridView1.Columns(7).Width = 80
        DataGridView1.Columns(8).HeaderText = "DOC" : DataGridView1.Columns(8).Width = 80
        DataGridView1.Columns(9).HeaderText = "FUP" : DataGridView1.Columns(9).Width = 80
        DataGridView1.Columns(10).HeaderText = "Premium" : DataGridView1.Columns(10).Width = 80
        DataGridView1.Columns(11).HeaderText = "Comm" : DataGridView1.Columns(11).Width = 80

        DataGridView1.Columns(12).HeaderText = "DownloadType1" : DataGridView1.Columns(12).Width = 80

        DataGridView1.Columns(13).HeaderText = "LapsedPageE" : DataGridView1.Columns(13).Width = 80
        DataGridView1.Columns(14).HeaderText = "PolCalPageS" : DataGridView1.Columns(14).Width = 80
        DataGridView1.Columns(15).HeaderText = "PolCalPageE" : DataGridView1.Columns(15).Width = 80

        DataGridView1.Columns(16).HeaderText = "Status" : DataGridView1.Columns(16).Width = 80
        DataGridView1.Columns(17).HeaderText = "AgentCode" : DataGridView1.Columns(17).Width = 80
        DataGridView1.Columns(18).HeaderText = "FromDate" : DataGridView1.Columns(18).Width = 80
        DataGridView1.Columns(19).HeaderText = "ToDate" : DataGridView1.Columns(19).Width = 80
        DataGridView1.Columns(20).HeaderText = "ImageOk" : DataGridView1.Columns(20).Width = 80
        DataGridView1.Columns(21).HeaderText = "Add1" : DataGridView1.Columns(21).Width = 80
        DataGridView1.Columns(22).HeaderText = "Add2" : DataGridView1.Columns(22).Width = 80
        DataGridView1.Columns(23).HeaderText = "Add3" : DataGridView1.Columns(23).Width = 80
        DataGridView1.Columns(24).HeaderText = "NewTerm" : DataGridView1.Columns(24).Width = 80
        DataGridView1.Columns(25).HeaderText = "NewPPT" : DataGridView1.Columns(25).Width = 80

        DataGridView1.Columns(26).HeaderText = "DownloadType2" : DataGridView1.Columns(26).Width = 80
        DataGridView1.Columns(27).HeaderText = "DownloadType3" : DataGridView1.Columns(27).Width = 80
        DataGridView1.Columns(28).HeaderText = "DownloadType4" : DataGridView1.Columns(28).Width = 80
        DataGridView1.Columns(29).HeaderText = "CusCode" : DataGridView1.Columns(29).Width = 80

        DataGridView1.Columns(30).HeaderText = "PIN" : DataGridView1.Columns(30).Width = 80
        DataGridView1.Columns(31).HeaderText = "Mobile" : DataGridView1.Columns(31).Width = 80
        DataGridView1.Columns(32).HeaderText = "Landline" : DataGridView1.Columns(32).Width = 80
        DataGridView1.Columns(33).HeaderText = "Email" : DataGridView1.Columns(33).Width = 80
        DataGridView1.Columns(34).HeaderText = "Fax" : DataGridView1.Columns(34).Width = 80
        DataGridView1.Columns(35).HeaderText = "DOB" : DataGridView1.Columns(35).Width = 80
        ' Without this the grid keeps an extra empty new-row at the end, Rows.Count would include
        ' it, and the loops below would also process that row of empty cells.
        DataGridView1.AllowUserToAddRows = False
        Dim strConnxl As String
        strConnxl = m.strConnAgent
        Dim cnxl As OleDbConnection
        Dim rdrxl As OleDbDataReader
        Dim cmdxl As OleDbCommand

        ' Reads every column of every row. The loop below picks columns by name, so the table must
        ' contain each name it uses or Item throws.
        Dim strSQLxL As String = "select * from  PolicyMaster"

        cnxl = New OleDbConnection(strConnxl)
        If cnxl.State = ConnectionState.Open Then cnxl.Close()
        cnxl.Open()
        cmdxl = New OleDbCommand(strSQLxL, cnxl)
        rdrxl = cmdxl.ExecuteReader
        While rdrxl.Read

            ' Date parts are stored as separate day, month and year columns and are joined below
            ' as dd/mm/yyyy strings. Only the day and month parts are padded; years are used as
            ' stored.
            Dim xxDD As String = rdrxl.Item("PMDOCDD").ToString
            Dim xxMM As String = rdrxl.Item("PMDOCMM").ToString
            Dim xxYY As String = rdrxl.Item("PMDOCYYYY").ToString
            Dim xfup1 As String = rdrxl.Item("PMDOCDD").ToString
            Dim xfup2 As String = rdrxl.Item("PMfupMM").ToString
            Dim xfup3 As String = rdrxl.Item("PMFUPYYYY").ToString
            Dim xdob1 As String = rdrxl.Item("PMdobDD").ToString
            Dim xdob2 As String = rdrxl.Item("PMdobMM").ToString

            ' Pads a single character to two, e.g. 7 becomes 07. A null column gives an empty
            ' string, which becomes just 0, so a missing day or month yields strings such as
            ' 0/03/2001 and shifts the character positions used later for the maturity year.
            If xxDD.Length < 2 Then xxDD = "0" & xxDD
            If xxMM.Length < 2 Then xxMM = "0" & xxMM
            If xfup1.Length < 2 Then xfup1 = "0" & xfup1
            If xfup2.Length < 2 Then xfup2 = "0" & xfup2
            If xdob1.Length < 2 Then xdob1 = "0" & xdob1
            If xdob2.Length < 2 Then xdob2 = "0" & xdob2
            ' Everything after Then on a single-line If belongs to it, so both assignments run
            ' only when the FUP month is 00, turning the whole FUP into 00/00/0000. An empty
            ' month, padded only to 0, does not trigger this.
            If xfup2 = "00" Then xfup1 = "00" : xfup3 = "0000"
            ' The 36 values fill cells 0 to 35 in header order. Empty strings hold the places of
            ' Comm, the page and date columns, the address and contact cells (filled from
            ' CustomerMaster next) and NewTerm/NewPPT, which nothing in this file fills, so the
            ' fallback to Term and PPT further down applies to every row.
            DataGridView1.Rows.Add(rdrxl.Item("PMPolicyNumber").ToString, rdrxl.Item("PMCustomerName").ToString, _
    rdrxl.Item("AccTerm").ToString, rdrxl.Item("PMPlanCode").ToString, _
                                   rdrxl.Item("PMPolicyTerm").ToString, rdrxl.Item("PMPremiumTerm").ToString, _
                                   rdrxl.Item("PMSumAssured").ToString, rdrxl.Item("PMMode").ToString, _
                                   xxDD & "/" & xxMM & "/" & xxYY, xfup1 & "/" & xfup2 & "/" & xfup3, _
                                   rdrxl.Item("PMtotalModalpremium").ToString, "", rdrxl.Item("DownloadType1").ToString, "", "", "", _
                                   rdrxl.Item("PMStatusCode").ToString, rdrxl.Item("PMagencyCode").ToString, "", "", "", "", "", "", "", "", _
                                   rdrxl.Item("DownloadType2").ToString, rdrxl.Item("DownloadType3").ToString, rdrxl.Item("DownloadType4").ToString, _
                                   rdrxl.Item("PMCustomerCode").ToString, "", "", "", "", "", _
                                   xdob1 & "/" & xdob2 & "/" & rdrxl.Item("PMdobYYYY").ToString)

        End While

        ' Customer details are loaded into a DataTable with one query. Item positions 0 to 8
        ' follow the select list, so the indexes used below depend on its column order.
        Dim CNritc As New OleDbConnection(m.strConnAgent)
        Dim mydbDataSet As New DataSet
        Dim CUSMASTER_table As New DataTable
        Dim CUSMASTtr As String
        CUSMASTtr = "select  CustomerCode, CustomerAdd01, CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandLineNumber, CustomerEmailId, CustomerFaxNumber from CustomerMaster"
        Dim adp1 As New OleDbDataAdapter(CUSMASTtr, CNritc)
        adp1.Fill(mydbDataSet, "CusMaster")
        CUSMASTER_table = mydbDataSet.Tables("CusMaster")
        ' Compares every customer with every grid row, so the cost grows with the product of the
        ' two row counts. When several customers match one grid row, the last match in table order
        ' wins because each match overwrites the cells.
        For J As Integer = 0 To CUSMASTER_table.Rows.Count - 1
            For I As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim AAcode As String = DataGridView1.Rows(I).Cells(29).Value
                Dim BBcode As String = CUSMASTER_table.Rows(J).Item(0).ToString
                ' Val compares numerically, so codes 00123 and 123 match. Val reads only a leading
                ' number, so codes without one, such as AB1 and XY9, both give 0 and match each
                ' other, as does an empty code.
                If Val(AAcode) = Val(BBcode) Then
                    ' Cells 21 to 23 take the three address parts and cells 30 to 34 take PIN,
                    ' mobile, landline, email and fax. Grid rows with no matching customer keep
                    ' empty strings there.
                    DataGridView1.Rows(I).Cells(21).Value = CUSMASTER_table.Rows(J).Item(1).ToString
                    DataGridView1.Rows(I).Cells(22).Value = CUSMASTER_table.Rows(J).Item(2).ToString
                    DataGridView1.Rows(I).Cells(23).Value = CUSMASTER_table.Rows(J).Item(3).ToString

                    DataGridView1.Rows(I).Cells(30).Value = CUSMASTER_table.Rows(J).Item(4).ToString
                    DataGridView1.Rows(I).Cells(31).Value = CUSMASTER_table.Rows(J).Item(5).ToString
                    DataGridView1.Rows(I).Cells(32).Value = CUSMASTER_table.Rows(J).Item(6).ToString
                    DataGridView1.Rows(I).Cells(33).Value = CUSMASTER_table.Rows(J).Item(7).ToString
                    DataGridView1.Rows(I).Cells(34).Value = CUSMASTER_table.Rows(J).Item(8).ToString
                End If
            Next I
        Next J

        ' Each grid row is one candidate insert, with its values read back as strings by cell
        ' index from the layout built in the first pass.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim xpoliyNu As String = DataGridView1.Rows(i).Cells(0).Value
            Dim xcusName As String = DataGridView1.Rows(i).Cells(1).Value
            Dim xActerm As String = DataGridView1.Rows(i).Cells(2).Value
            Dim xplanNo As String = DataGridView1.Rows(i).Cells(3).Value
            Dim xTerm As String = DataGridView1.Rows(i).Cells(4).Value
            Dim xPPT As String = DataGridView1.Rows(i).Cells(5).Value
            Dim xSA As String = DataGridView1.Rows(i).Cells(6).Value
            Dim xMode As String = DataGridView1.Rows(i).Cells(7).Value
            Dim xDOC As String = DataGridView1.Rows(i).Cells(8).Value
            Dim xFup As String = DataGridView1.Rows(i).Cells(9).Value
            Dim xPrem As String = DataGridView1.Rows(i).Cells(10).Value
            Dim xAgent As String = DataGridView1.Rows(i).Cells(17).Value
            Dim xAdd1 As String = DataGridView1.Rows(i).Cells(21).Value
            Dim xAdd2 As String = DataGridView1.Rows(i).Cells(22).Value
            Dim xAdd3 As String = DataGridView1.Rows(i).Cells(23).Value
            Dim xNterm As String = DataGridView1.Rows(i).Cells(24).Value
            Dim xNppt As String = DataGridView1.Rows(i).Cells(25).Value
            Dim xStatus As String = DataGridView1.Rows(i).Cells(28).Value
            Dim xPINcode As String = DataGridView1.Rows(i).Cells(30).Value
            Dim xTel As String = DataGridView1.Rows(i).Cells(31).Value
            Dim xLandline As String = DataGridView1.Rows(i).Cells(32).Value
            Dim xEmail As String = DataGridView1.Rows(i).Cells(33).Value
            Dim xFax As String = DataGridView1.Rows(i).Cells(34).Value
            Dim xDOB As String = DataGridView1.Rows(i).Cells(35).Value

            ' Both assignments belong to the single-line Then. Because NewTerm is still empty from
            ' the first pass, every row takes its term and premium-paying term from Term and PPT.
            If xNterm = "0" Or xNterm = "" Then xNterm = xTerm : xNppt = xPPT
            ' The maturity date keeps the default 00/00/0000 unless DOC has content.
            Dim xMatyear As Integer = 2000
            Dim xMatDate As String = "00/00/0000"
            If xDOC = "" Or xDOC = "0" Then GoTo next1
            ' Adds Term to the year found at characters 7 to 10 of the dd/mm/yyyy string. Example:
            ' DOC 05/03/2001 with Term 20 gives 2021, so the maturity date is 05/03/2021. Val of
            ' an empty or non-numeric part counts as 0.
            xMatyear = Val(Mid(xDOC, 7, 4)) + Val(xTerm)
            xMatDate = Mid(xDOC, 1, 2) & "/" & Mid(xDOC, 4, 2) & "/" & xMatyear
next1:
            Dim xPolCode As String = ""
            Dim xCusCode As String = ""

            ' Sets PolicyExists for this policy number, and rows whose number is already in
            ' NewPolicyMaster are skipped. Each insert completes before the next row is checked,
            ' so a repeated number later in the grid, or a second run of the load, does not add a
            ' duplicate.
            FindIfPolicyMasterExists(xpoliyNu)
            If PolicyExists = False Then
                ' One generated value serves both tables; if it returned CU12, the second code
                ' would be PC12. BuildNewPolMaster takes PolCode before CusCode while
                ' BuildNewCusMaster takes CusCode first, so in both tables the CU value lands in
                ' CusCode and the PC value in PolCode.
                xPolCode = Common.CountNextValue("NewCustomarMaster")
                xCusCode = Replace(xPolCode, "CU", "PC")
                ' The policy row is inserted before the customer row. If either insert throws, the
                ' load stops with the policy possibly written but its customer row missing.
                BuildNewPolMaster(xpoliyNu, xCusCode, xPolCode, xcusName, xDOC, xDOB, xMatDate, xFup, _
                             xplanNo, xSA, xNterm, xNppt, xMode, xPrem, xAgent, xActerm, xStatus)
                BuildNewCusMaster(xPolCode, xCusCode, xcusName, xAdd1, xAdd2, xAdd3, xPINcode, xTel, xLandline, xEmail, xFax)


            End If
        Next i

        ' Clears PolicyMaster and CustomerMaster through m.strConnXLDB, a different connection
        ' string from the m.strConnAgent used for all reads and inserts above. An exception
        ' earlier in the load skips these deletes and leaves those tables as they were.
        DeletePol()
        DeleteCus()
        ' Hides this form and Form1 rather than closing them.
        Me.Hide()
        Form1.Hide()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Reports through the PolicyExists field instead of a return value. The parameter has no
    ''' declared type, so it arrives as Object and is converted to a string before binding;
    ''' Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Sub FindIfPolicyMasterExists(ByVal xpolicyNumber)

        Dim cmd As OleDbCommand

        Dim cn As OleDbConnection

        Dim rdr As OleDbDataReader

        Dim strSEL As String

        strSEL = "select PolicyNumber from NewPolicyMaster where PolicyNumber=?"

        cn = New OleDbConnection(m.strConnAgent)

        If cn.State = ConnectionState.Closed Then cn.Open()

        cmd = New OleDbCommand(strSEL, cn)
        ' OleDb binds ? placeholders by position, not by the @ name, so this single parameter
        ' fills the single placeholder.
        cmd.Parameters.AddWithValue("@PolicyNumber", Convert.ToString(xpolicyNumber))

        rdr = cmd.ExecuteReader

        rdr.Read() ' Read 

        ' HasRows tells whether the query returned any row at all; the earlier Read call does not
        ' change it.
        If Not (rdr.HasRows) Then

            PolicyExists = False

        Else

            PolicyExists = True

        End If

        cmd.Dispose()

        cmd = Nothing

        ' Close connection 

        cn.Close()

        cn.Dispose()

        cn = Nothing

    End Sub

    ''' <summary>
    ''' Inserts one NewCustomarMaster row. NullSt turns every empty argument, including an empty
    ''' name, into NO before binding.
    ''' </summary>
    Private Sub BuildNewCusMaster(ByVal CusCode As String, ByVal PolCode As String, ByVal CusName As String, ByVal Add1 As String, _
                ByVal Add2 As String, ByVal Add3 As String, ByVal PIN As String, ByVal Mob As String, ByVal Land As String, _
               ByVal Email As String, ByVal Fax As String)

        Dim BuildSQl As String
        BuildSQl = "insert into NewCustomarMaster (CusCode, PolCode, CusAdd1, CusAdd2, CusAdd3, " & _
                                   "CusPIN, CusMob, CusTel, CusEmail, CusFax, CusName)values("
        ' Eleven placeholders for eleven columns. The parameters below are added in the same order
        ' as the column list, and that order is what binds them, so a new column needs a
        ' placeholder and a parameter at the same position.
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?)"

        Dim cn As New OleDbConnection(m.strConnAgent)

        If cn.State = ConnectionState.Closed Then cn.Open()

        Dim cmd As New OleDbCommand(BuildSQl, cn)
        cmd.Parameters.AddWithValue("@CusCode", NullSt(CusCode))
        cmd.Parameters.AddWithValue("@PolCode", NullSt(PolCode))
        cmd.Parameters.AddWithValue("@CusAdd1", NullSt(Add1))
        cmd.Parameters.AddWithValue("@CusAdd2", NullSt(Add2))
        cmd.Parameters.AddWithValue("@CusAdd3", NullSt(Add3))
        cmd.Parameters.AddWithValue("@CusPIN", NullSt(PIN))
        cmd.Parameters.AddWithValue("@CusMob", NullSt(Mob))
        ' The Land argument is stored in the CusTel column.
        cmd.Parameters.AddWithValue("@CusTel", NullSt(Land))
        cmd.Parameters.AddWithValue("@CusEmail", NullSt(Email))
        cmd.Parameters.AddWithValue("@CusFax", NullSt(Fax))
        cmd.Parameters.AddWithValue("@CusName", NullSt(CusName))

        cmd.ExecuteNonQuery()

        cmd.Dispose()

        cmd = Nothing


        ' Close connection 

        cn.Close()

        cn.Dispose()

        cn = Nothing


    End Sub


    ''' <summary>
    ''' Inserts one NewPolicyMaster row. Text values go through NullSt and numeric ones through
    ''' NullInt, so an empty sum assured, term, PPT, premium or AccTerm is written as 0, and a
    ''' non-numeric one throws before the insert runs. Statuss is ByRef but is only read.
    ''' </summary>
    Private Sub BuildNewPolMaster(ByVal polNo As String, ByVal PolCode As String, ByVal CusCode As String, _
                                  ByVal CusName As String, ByVal DOC As String, ByVal DOB As String, ByVal MatDate As String, _
                                  ByVal FUP As String, ByVal PlanNo As String, ByVal SA As String, ByVal NTerm As String, _
                                  ByVal NPPT As String, ByVal Mode As String, ByVal Premium As String, _
                                  ByVal Agent As String, ByVal AcTerm As String, ByRef Statuss As String)

        Dim BuildSQl As String
        BuildSQl = "insert into NewPolicyMaster (PolicyNumber, PolCode, CusCode, CusFamilyCode, CusCompanyCode, " & _
                                               "CusSubAgentCode, CusName, DOC, DOB, DOM, FUP, PlanCode, " & _
                                                "SumAssured, Term, PPT, Mode, Premium, PremiumTax, StatusCode, AgencyCode, AccTerm)values("
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        ' Family, company and sub-agent codes are always written as fixed literals. That leaves 18
        ' placeholders, which must match the 18 parameters added below, in order.
        BuildSQl = BuildSQl & "'FA0',"
        BuildSQl = BuildSQl & "'CO0',"
        BuildSQl = BuildSQl & "'SA0',"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?,"
        BuildSQl = BuildSQl & "?)"


        Dim cn As New OleDbConnection(m.strConnAgent)

        If cn.State = ConnectionState.Closed Then cn.Open()

        Dim cmd As New OleDbCommand(BuildSQl, cn)
        cmd.Parameters.AddWithValue("@PolicyNumber", NullSt(polNo))
        cmd.Parameters.AddWithValue("@PolCode", NullSt(PolCode))
        cmd.Parameters.AddWithValue("@CusCode", NullSt(CusCode))
        cmd.Parameters.AddWithValue("@CusName", NullSt(CusName))
        cmd.Parameters.AddWithValue("@DOC", NullSt(DOC))
        cmd.Parameters.AddWithValue("@DOB", NullSt(DOB))
        cmd.Parameters.AddWithValue("@DOM", NullSt(MatDate))
        cmd.Parameters.AddWithValue("@FUP", NullSt(FUP))
        cmd.Parameters.AddWithValue("@PlanCode", NullSt(PlanNo))
        ' NullInt converts to a 32-bit Integer, so a sum assured above 2147483647, e.g.
        ' 2500000000, raises an OverflowException that stops the whole load.
        cmd.Parameters.AddWithValue("@SumAssured", NullInt(SA))
        cmd.Parameters.AddWithValue("@Term", NullInt(NTerm))
        cmd.Parameters.AddWithValue("@PPT", NullInt(NPPT))
        cmd.Parameters.AddWithValue("@Mode", NullSt(Mode))
        cmd.Parameters.AddWithValue("@Premium", NullInt(Premium))
        ' PremiumTax is written with the same value as Premium.
        cmd.Parameters.AddWithValue("@PremiumTax", NullInt(Premium))
        cmd.Parameters.AddWithValue("@StatusCode", NullSt(Statuss))
        cmd.Parameters.AddWithValue("@AgencyCode", NullSt(Agent))
        cmd.Parameters.AddWithValue("@AccTerm", NullInt(AcTerm))

        cmd.ExecuteNonQuery()

        cmd.Dispose()

        cmd = Nothing


        ' Close connection 

        cn.Close()

        cn.Dispose()

        cn = Nothing


    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is Object. In Visual Basic both an empty string
    ''' and Nothing compare equal to an empty string, so either comes back as NO; any other value is
    ''' returned unchanged.
    ''' </summary>
    Private Function NullSt(ByVal val As String)
        Dim xSt As String = val

        If val = "" Then xSt = "NO"
        Return xSt
    End Function

    ''' <summary>
    ''' Returns an Integer as Object. Empty or Nothing gives 0. Other strings are converted
    ''' implicitly, rounding halves to even: 12.5 gives 12, 13.5 gives 14, and text such as abc
    ''' throws InvalidCastException.
    ''' </summary>
    Private Function NullInt(ByVal val As String)
        Dim xInt As Integer = 0

        If val <> "" Then xInt = val
        Return xInt
    End Function

    ''' <summary>
    ''' Deletes every row of PolicyMaster with no filter, so it must run only after all rows have
    ''' been copied.
    ''' </summary>
    Private Sub DeletePol()
        Dim cnxl2 As New OleDbConnection(m.strConnXLDB)
        If cnxl2.State = ConnectionState.Closed Then cnxl2.Open()
        Dim cmdxl2 As New OleDbCommand("delete from PolicyMaster", cnxl2)
        cmdxl2.ExecuteNonQuery()
        cmdxl2.Dispose()
        cnxl2.Close()
        cnxl2.Dispose()
    End Sub

    ''' <summary>
    ''' Does the same for CustomerMaster. The customer details merged into the grid come from this
    ''' table, so it too must be cleared only after the grid has been built and the inserts have
    ''' run.
    ''' </summary>
    Private Sub DeleteCus()
        Dim cnxl2 As New OleDbConnection(m.strConnXLDB)
        If cnxl2.State = ConnectionState.Closed Then cnxl2.Open()
        Dim cmdxl2 As New OleDbCommand("delete from CustomerMaster", cnxl2)
        cmdxl2.ExecuteNonQuery()
        cmdxl2.Dispose()
        cnxl2.Close()
        cnxl2.Dispose()
    End Sub


End Class
