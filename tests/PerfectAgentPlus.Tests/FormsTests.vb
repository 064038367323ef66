Imports Perfect_Agent_Plus

''' <summary>
''' Form2x, the customer list that Module1.filldgv1 fills from customernameandaddress, on the
''' PerfectNDB.mdb laid beside the program. The row the test adds is removed again.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class FormsTests

    <Fact>
    Public Sub Form2x_ShowsTheCustomerNamesAndAddresses()
        Execute("delete from customernameandaddress where CSRName='H9 Customer'")
        Execute("insert into customernameandaddress (CSRNameTitle, CSRName, CSRdobDD, CSRdobMM, CSRdobYYYY, CSRMobileno, CSRemailid, CSRadd, CSRno, CSRfamilycode, CSRfamilyRelation) values (?,?,?,?,?,?,?,?,?,?,?)",
                "Mr.", "H9 Customer", "5", "3", "1980", "98", "h9@example.com", "Pune", 7, "FA1", "Self")
        Try
            Dim f As Form2x = Perfect_Agent_Plus.My.MyProject.Forms.Form2x
            f.Show()
            Application.DoEvents()
            Dim found = Enumerable.Range(0, f.DGV1.RowCount).Where(Function(r) CStr(f.DGV1(1, r).Value) = "H9 Customer").ToList()
            Assert.Single(found)
            Assert.Equal("5/3/1980", CStr(f.DGV1(2, found(0)).Value))
            Assert.Equal("FA1", CStr(f.DGV1(7, found(0)).Value))
        Finally
            Perfect_Agent_Plus.My.MyProject.Forms.Form2x = Nothing
            Execute("delete from customernameandaddress where CSRName='H9 Customer'")
        End Try
    End Sub

End Class
