Imports Perfect_Agent_Plus

' The Jet engine stand-in (stubs/OleDb*.vb, H8): what Jet accepts and SQLite doesn't, each caught through a
' statement the program sends, run on the PerfectNDB.mdb laid beside the program from src/PerfectNDB.sql.
' System.Data holds OleDb classes of the same names, so the program's own are taken from its assembly.
Public Class DatabaseTests

    Private Shared Function NewOleDb(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(Common).Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    ''' <summary>The rows of a select, its "?" bound in order.</summary>
    Private Shared Function Rows(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim da As Object = NewOleDb("OleDbDataAdapter", sql, Common.strConnAgent)
        For Each v As Object In values
            da.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>Runs a statement, its "?" bound in order; gives the rows it changed.</summary>
    Private Shared Function Run(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Dim cn As Object = NewOleDb("OleDbConnection", Common.strConnAgent)
        cn.Open()
        Try
            Dim cmd As Object = NewOleDb("OleDbCommand", sql, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            Return cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Function

    <Fact>
    Public Sub Ampersand_JoinsTextAndTakesNullAsEmpty()
        ' Common.GetAgency: AgencyCity&','&AgencyPinCode with no pin code, found by a code typed in other case.
        Run("delete from AgencyMaster where AgencyCode='H8-AMP'")
        Run("insert into AgencyMaster (AgencyCode, AgencyName, AgencyCity, AgencyMobileNumber) values (?,?,?,?)", "H8-AMP", "Ram", "Pune", "98")
        Dim agency() As String = Common.GetAgency("h8-amp")
        Run("delete from AgencyMaster where AgencyCode='H8-AMP'")
        Assert.Equal("Ram", agency(0))
        Assert.Equal("Pune,", agency(4))
        Assert.Equal(" Mob. 98", agency(5))
    End Sub

    <Fact>
    Public Sub Top_BecomesLimit()
        ' Common.ChackField: Select TOP 1 * from <table>.
        Assert.True(Common.ChackField("NewPolicyMaster", "FullAddress"))
        Assert.False(Common.ChackField("NewPolicyMaster", "NoSuchField"))
    End Sub

    <Fact>
    Public Sub ValAndMid_GiveTheNextCode()
        ' Common.CountNextValue: select count(*), Max(val(Mid(CusCode,3,8))) from NewCustomarMaster.
        Run("insert into NewCustomarMaster (CusCode, PolCode, CusName) values (?,?,?)", "CU99999990", "PC99999990", "H8")
        Dim nextCode As String = Common.CountNextValue("NewCustomarMaster")
        Run("delete from NewCustomarMaster where CusCode='CU99999990'")
        Assert.Equal("CU99999991", nextCode)
    End Sub

    <Fact>
    Public Sub NumberRunIntoKeyword_IsSplit()
        ' Mainpr.44.vb: "select rate from TPrates where planno=" & Val(PlanNo) & "and term =" ...
        Run("delete from TPrates where planno=999")
        Run("insert into TPrates (planno, age, term, premterm, rate) values (999, 30, 20, 20, 45.5)")
        Dim dt As DataTable = Rows(String.Concat(New Object() {"select rate from TPrates where planno=", Val("999"), "and term =", 20, " and premterm =", 20, " and age =", 30}))
        Run("delete from TPrates where planno=999")
        Assert.Equal(45.5, CDbl(dt.Rows(0)("rate")))
    End Sub

    <Fact>
    Public Sub DeleteStar_DeletesEveryRow()
        ' DNAV.vb EmptyInputtoXML.
        Run("insert into inputtoxml(combineddatafield) values(?)", "NAV")
        Run("delete * from inputtoXML")
        Assert.Equal(0, Rows("select * from inputtoXML").Rows.Count)
    End Sub

    <Fact>
    Public Sub Left_TakesThePrefixWithoutRegardToCase()
        ' BranchMaster.vb: SELECT * FROM BranchMaster where left(Branchname,4) = ?
        Run("insert into BranchMaster (BranchCode, BranchName) values (?,?)", "H8-BR", "PUNE Camp")
        Dim dt As DataTable = Rows(String.Concat(New Object() {"SELECT * FROM BranchMaster where left(Branchname,", 4, ") = ?"}), "Pune")
        Run("delete from BranchMaster where BranchCode='H8-BR'")
        Assert.Equal(1, dt.Select("BranchCode='H8-BR'").Length)
    End Sub

    <Fact>
    Public Sub UCaseOfMid_FindsByNamePrefix()
        ' CreateCompany.vb: ... and ucase(mid(CusName,1,3))=?
        Run("insert into NewPolicyMaster (PolicyNumber, CusName, StatusCode) values (?,?,?)", "H8000001", "Zorawar", "3")
        Dim dt As DataTable = Rows("select * from NewPolicyMaster where (StatusCode='2' or StatusCode='3') and ucase(mid(CusName,1," & 3 & "))=?", "ZOR")
        Run("delete from NewPolicyMaster where PolicyNumber='H8000001'")
        Assert.Equal(1, dt.Select("PolicyNumber='H8000001'").Length)
    End Sub

    <Fact>
    Public Sub IsNull_FindsTheFreeSerialNumber()
        ' Module5.vb GetUnUsedSerialNumber.
        Run("delete from Combocontrolserialnumbertable")
        Run("insert into Combocontrolserialnumbertable (ComboserialNumber, combousestatus) values (1, 'Used')")
        Run("insert into Combocontrolserialnumbertable (ComboserialNumber) values (2)")
        Dim dt As DataTable = Rows("select min(comboserialNumber)  as FirstAvailableNumber  from Combocontrolserialnumbertable where isnull(combousestatus) or combousestatus = ''")
        Run("delete from Combocontrolserialnumbertable")
        Assert.Equal(2, CInt(dt.Rows(0)("firstavailablenumber")))
    End Sub

    <Fact>
    Public Sub UpdateOfTwoTables_JoinsByCStr()
        ' LICDATA.vb "Building Family Master": each customer gets the code of the family made from it.
        Run("delete from customermaster")
        Run("delete from familymaster")
        Run("insert into CustomerMaster (CustomerName, CustomerMF) values (?,?)", "Asha", "F")
        Run("insert into Familymaster( FamilyMF, FamilyNameTitle, FamilyMU, FamilyName, FamilyAdd01, FamilyStreetCol, FamilyCity, FamilyPinCode, FamilyMobileNumber, FamilyLandLineNumber, FamilyEmailId, FamilyFaxNumber)  Select  CustomerMF, CustomerNameTitle, CustomerMU, CustomerName, CustomerAdd01, CustomerStreetCol, CustomerCity, CustomerPinCode, CustomerMobileNumber, CustomerLandLineNumber, CustomerEmailId,CustomerCode from CustomerMaster")
        Run("update customermaster a, familymaster b  set a.CustomerFamilyCode=cstr(b.familycode)  where cstr(a.customercode)=b.FamilyFaxNumber")
        Dim customer As DataTable = Rows("select * from customermaster")
        Dim family As DataTable = Rows("select * from familymaster")
        Assert.Equal(family.Rows(0)("FamilyCode").ToString(), customer.Rows(0)("CustomerFamilyCode"))
    End Sub

    <Fact>
    Public Sub InsertSelectStar_MatchesColumnsByName()
        ' GeneratePresentation.48.vb: packagecompoParivar has one column more (xname) than packagecompocombos.
        Run("delete from packagecompocombos")
        Run("delete from packagecompoparivar")
        Run("insert into packagecompocombos(xpsrno1, xpsrno2, xcsrno, xplancode) values (?,?,?,?)", "1", "2", 3, 814)
        Run("insert into packagecompoparivar select * from packagecompocombos")
        Dim dt As DataTable = Rows("select * from packagecompoparivar")
        Assert.Equal(814, CInt(dt.Rows(0)("xplancode")))
        Assert.True(IsDBNull(dt.Rows(0)("xname")))
    End Sub

    <Fact>
    Public Sub NameStartingWithDigit_IsATable()
        ' NewSinglePlan.12.vb DFirst("Sng", "802Allocation").
        Assert.Equal(0, Rows("Select " & "Sng" & " from " & "802Allocation").Rows.Count)
    End Sub

    <Fact>
    Public Sub Join_NamesDoubledColumnsByTable()
        ' ABC_New_Reports.4.vb reads CusName of the join as "NewPolicyMaster.CusName".
        Run("insert into NewCustomarMaster (CusCode, PolCode, CusName) values (?,?,?)", "CU-H8", "PC-H8", "From customer")
        Run("insert into NewPolicyMaster (PolicyNumber, CusCode, CusName, AgencyCode) values (?,?,?,?)", "H8000002", "CU-H8", "From policy", "H8-AG")
        Dim dt As DataTable = Rows("Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & "" & " NewPolicyMaster.AgencyCode=? " & "", "H8-AG")
        Run("delete from NewPolicyMaster where PolicyNumber='H8000002'")
        Run("delete from NewCustomarMaster where CusCode='CU-H8'")
        Assert.Equal("From policy", dt.Rows(0)("NewPolicyMaster.CusName"))
        Assert.Equal("From customer", dt.Rows(0)("NewCustomarMaster.CusName"))
        Assert.Equal("H8000002", dt.Rows(0)("PolicyNumber"))
    End Sub

    <Fact>
    Public Sub MissingTable_RaisesOleDbException()
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Rows("select * from NoSuchTable"))
        Assert.Equal("OleDbException", ex.GetType().Name)
    End Sub

End Class
