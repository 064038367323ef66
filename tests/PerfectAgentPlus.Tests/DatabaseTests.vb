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

End Class
