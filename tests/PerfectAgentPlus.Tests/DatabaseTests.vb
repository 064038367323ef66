Imports Perfect_Agent_Plus

' The Jet dialect the program's own queries use, through the OleDb engine stand-in (stubs/OleDb*.vb) on the
' PerfectNDB.mdb laid beside the program from src/PerfectNDB.sql: each case through a Common function that
' the jobs call.
<Collection("Program"), MessageBoxGuard>
Public Class DatabaseTests

    <Fact>
    Public Sub GetAgency_JoinsTextWithAmpersandAndTakesNullAsEmpty()
        ' AgencyCity&','&AgencyPinCode with no pin code, found by a code typed in other case.
        Execute("delete from AgencyMaster where AgencyCode='H8-AMP'")
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencyCity, AgencyMobileNumber) values (?,?,?,?)", "H8-AMP", "Ram", "Pune", "98")
        Try
            Dim agency() As String = Common.GetAgency("h8-amp")
            Assert.Equal("Ram", agency(0))
            Assert.Equal("Pune,", agency(4))
            Assert.Equal(" Mob. 98", agency(5))
        Finally
            Execute("delete from AgencyMaster where AgencyCode='H8-AMP'")
        End Try
    End Sub

    <Fact>
    Public Sub ChackField_ReadsTheFirstRowWithTop()
        ' Select TOP 1 * from <table>: the start's table upgrade asks it for each new column.
        Assert.True(Common.ChackField("NewPolicyMaster", "FullAddress"))
        Assert.False(Common.ChackField("NewPolicyMaster", "NoSuchField"))
    End Sub

    <Fact>
    Public Sub CountNextValue_GivesTheCodeAfterTheHighestWithValAndMid()
        ' select count(*), Max(val(Mid(CusCode,3,8))) from NewCustomarMaster.
        Execute("insert into NewCustomarMaster (CusCode, PolCode, CusName) values (?,?,?)", "CU99999990", "PC99999990", "H8")
        Try
            Assert.Equal("CU99999991", Common.CountNextValue("NewCustomarMaster"))
        Finally
            Execute("delete from NewCustomarMaster where CusCode='CU99999990'")
        End Try
    End Sub

    <Fact>
    Public Sub NameSearches_FindTheNameTypedInCapitalsWithLeftAndUCase()
        ' AgentMaster: left(Agencyname,8) = 'RAMSINGH', the box being in capitals; Jet compares the cut text
        ' without regard to case. CustomerMaster2: ucase(mid(customername,1,8)) = UCase of the box.
        Dim agents As New AgentMaster
        Dim customers As New CustomerMaster2
        Try
            Execute("insert into AgencyMaster (AgencyCode, AgencyName) values (?,?)", "H8-LFT", "Ramsingh Test")
            Execute("insert into CustomerMaster (CustomerCode, CustomerName) values (?,?)", 880001, "Ramsingh Test")
            agents.Show()
            customers.Show()
            agents.txtName.Text = "RAMSINGH"
            Invoke(agents, "txtName_KeyUp", agents.txtName, New KeyEventArgs(Keys.H))
            Assert.Equal({"H8-LFT"}, Found(agents.DataGridView1, "Agency Code"))
            customers.txtName.Text = "ramsingh"
            Invoke(customers, "txtName_KeyUp", customers.txtName, New KeyEventArgs(Keys.H))
            Assert.Equal({"880001"}, Found(customers.DataGridView1, "CusCode"))
        Finally
            ' AgentMaster hides Main's panel when it closes, so it is only put away.
            agents.Dispose()
            customers.Close()
            Execute("delete from AgencyMaster where AgencyCode='H8-LFT'")
            Execute("delete from CustomerMaster where CustomerCode=880001")
        End Try
    End Sub

    <Fact>
    Public Sub CombinedPresentation_TakesTheFirstSerialNumberWhoseUseStatusIsNull()
        ' inputtoPresentationNEW with two plans ticked: a new serial number (its use status Null) is added,
        ' the first one with isnull(combousestatus) or '' is taken, the plans are linked to it, it is marked Used.
        Dim tables() As String = {"Combocontrolserialnumbertable", "singledoublepresentations", "combocontrolandPresentationLinker"}
        Dim saved = tables.Select(Function(t) Query("select * from " & t)).ToList()
        Try
            For Each t As String In tables
                Execute("delete from " & t)
            Next
            Execute("insert into Combocontrolserialnumbertable (comboserialNumber, combousestatus) values (1, 'Used')")
            Execute("insert into singledoublepresentations (xpsrno1, xpsrno2, xcsrno) values ('P1', 'P2', 7)")
            Execute("insert into singledoublepresentations (xpsrno1, xpsrno2, xcsrno) values ('P3', 'P4', 7)")
            Using f As New inputtoPresentationNEW
                Invoke(f, "InitialiseComboControls")
            End Using
            Dim serials = Query("select comboserialNumber, combousestatus from Combocontrolserialnumbertable order by comboserialNumber")
            Assert.Equal({"1 Used", "2 Used"}, serials.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & r(1)))
            Dim links = Query("select ComboSerialNumber, PSRNo1, csrno from combocontrolandPresentationLinker order by PSRNo1")
            Assert.Equal({"2 P1 7", "2 P3 7"}, links.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
        Finally
            For i As Integer = 0 To tables.Length - 1
                Restore(tables(i), saved(i))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub NavDownload_EmptiesTheXmlListWithDeleteStarAndWritesOneLinePerFund()
        ' After the NAVs are stored, DNAV empties inputtoXML ("delete * from inputtoXML") and writes a line per fund.
        Dim savedNav As DataTable = Query("select * from NAVDownLoaded")
        Dim savedXml As DataTable = Query("select * from inputtoXML")
        Try
            Execute("delete from NAVDownLoaded")
            Execute("insert into NAVDownLoaded (navserialnumber, PlanCode, PlanName, FundType, Launchdate, NAV) values (1, '172', 'Market Plus', 'Growth', '01/01/2008', 12.5)")
            Execute("insert into inputtoXML (combineddatafield) values ('an earlier download')")
            Using f As New DNAV
                Invoke(f, "EmptyInputtoXML")
                Invoke(f, "BuildinputToXML")
            End Using
            Assert.Equal({"   Plan: Market Plus-172 FundType  Growth  Launched on  01/01/2008   NAV  12.5"},
                         Query("select combineddatafield from inputtoXML").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        Finally
            Restore("NAVDownLoaded", savedNav)
            Restore("inputtoXML", savedXml)
        End Try
    End Sub

    <Fact>
    Public Sub AgentProfile_WithNoRowKeepsTheAgentFields()
        ' select * from agentprofile on an empty table: Read is False, nothing is read and the fields stay.
        Dim saved As DataTable = Query("select * from agentprofile")
        Try
            Execute("delete from agentprofile")
            Module3.q.AgentFName = "Ram"
            Module3.q.GetAgentProfile()
            Assert.Equal("Ram", Module3.q.AgentFName)
        Finally
            Restore("agentprofile", saved)
        End Try
    End Sub

    <Fact>
    Public Sub CriRateNew_GivesZeroAfterAListedRateWhenTheAgeHasNoRow()
        ' Term 20, PPT 15: male ages 18 to 50 have rates (35 is 5.2); age 60 has no row, so 0.
        Assert.Equal(5.2, CTPrate.CTPRateTables.CriRateNew("0", "20", "15", "35", "Male"))
        Assert.Equal(0.0, CTPrate.CTPRateTables.CriRateNew("0", "20", "15", "60", "Male"))
    End Sub

    ''' <summary>The values of one column in the rows a search put in a grid.</summary>
    Private Shared Function Found(ByVal grid As DataGridView, ByVal column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

End Class
