Imports System.Globalization
Imports Perfect_Agent_Plus

''' <summary>
''' Master data and imports: each master saves through its own Save handler and the saved
''' row is then read by the form that uses it (POLICY_MASTER through olddata into the personal
''' reports, AgentMaster into the reports' agency list, BranchMaster into POLICY_MASTER, frmFamily
''' into the premium calendar); the password forms SetPass and ReFreshMain; the two imports.
''' The tables, files and default form instances the tests touch are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class ReportsMastersTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"AgencyMaster", "WebRro", "BranchMaster", "CompanyNames", "NewFamilyMaster",
        "CustomerMaster", "PolicyMaster", "PolicymasterCOPY", "FamilyMaster", "NewPolicyMaster", "NewCustomarMaster", "NewPerfectClient", "TempPolMaster",
        "NewCompanyMaster", "LoanMaster", "Partpayment", "Bank_Transaction"}
    Private ReadOnly saved As New Dictionary(Of String, DataTable)
    Private ReadOnly savedCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly forms As New List(Of Form)
    Private ReadOnly files As New Dictionary(Of String, Byte())

    Public Sub New()
        ' The program sets the user's short and long date formats to dd/MM/yyyy (Common.DateChangeSystemFormate).
        Dim culture As CultureInfo = CType(New CultureInfo("en-GB").Clone(), CultureInfo)
        culture.DateTimeFormat.LongDatePattern = "dd/MM/yyyy"
        Threading.Thread.CurrentThread.CurrentCulture = culture
        For Each t As String In Tables
            saved(t) = Query("select * from " & t)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In forms
            ' AgentMaster hides Main's panel and SetPass ends the program when they close, so they are only put away.
            If TypeOf f Is AgentMaster OrElse TypeOf f Is SetPass Then f.Dispose() Else If Not f.IsDisposed Then f.Close()
        Next
        With Perfect_Agent_Plus.My.MyProject.Forms
            .CustomerMaster = Nothing
            .POLICY_MASTER = Nothing
            .Form1 = Nothing
            .olddata = Nothing
            .loanInterest = Nothing
        End With
        For Each file In files
            If file.Value IsNot Nothing Then
                System.IO.File.WriteAllBytes(file.Key, file.Value)
            ElseIf System.IO.File.Exists(file.Key) Then
                System.IO.File.Delete(file.Key)
            End If
        Next
        For Each t As String In Tables
            Restore(t, saved(t))
        Next
        Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    <Fact>
    Public Sub PolicyMaster_SavedPolicyOfACustomerMasterCustomerIsListedInThePolicyRegister()
        ' The customer, through CustomerMaster2.
        Dim customers = Shown(New CustomerMaster2())
        customers.ComboNameTitle.Text = "Mr."
        customers.ComboMF.Text = "Male"
        customers.ComboMUM.Text = "Unmarried"
        customers.ComboReligion.Text = "Hindu"
        customers.txtName.Text = "R2 HOLDER"
        customers.txtAdd01.Text = "7 PARK ROAD"
        customers.txtColonyName.Text = "GANDHI NAGAR"
        customers.txtCity.Text = "PUNE"
        customers.txtPinCode.Text = "411001"
        customers.DTPDOB.Value = New Date(1980, 6, 15)
        Assert.Empty(Answering(Sub() customers.btnSave.PerformClick()))
        Dim code As String = CStr(Query("select CustomerCode from CustomerMaster where CustomerName='R2 HOLDER'").Rows(0)(0))

        ' The policy, through POLICY_MASTER: the customer is picked by name, DOC stays today.
        Dim master As POLICY_MASTER = Perfect_Agent_Plus.My.MyProject.Forms.POLICY_MASTER
        Shown(master)
        master.txtPMCustomerName.Text = "R2 HO"
        Invoke(master, "txtPMCustomerName_KeyUp", master.txtPMCustomerName, New KeyEventArgs(Keys.O))
        Assert.Equal(1, master.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        master.DataGridView1.CurrentCell = master.DataGridView1(0, 0)
        Invoke(master, "DataGridView1_CellClick", master.DataGridView1, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal(code, master.txtPMCustomerCode.Text)
        master.txtPolicyNumber.Text = "R2000001"
        master.txtPlanCode.Text = "814"
        master.txtSA.Text = "500000"
        master.txtPolTerm.Text = "20"
        master.txtPrmTerm.Text = "20"
        ' A FUP before the commencement month is refused, though its 3 months fit the quarterly mode.
        Dim docMonth As String = master.txtDOCmm.Text
        master.txtDOCmm.Text = "12"
        master.ComboMode.Text = "Quarterly"
        master.txtFUPMM.Text = "9"
        master.txtFUPyyyy.Text = master.txtDOCyyyy.Text
        Assert.Equal({"FUP incorrect"}, Answering(Sub() master.btnSAVE.PerformClick()))
        master.txtDOCmm.Text = docMonth
        master.ComboMode.Text = "Yearly"
        master.txtFUPMM.Text = CStr(Today.Month)
        master.txtFUPyyyy.Text = CStr(Today.Year + 1)
        master.txtTotalModalPremium.Text = "26000"
        master.ComboStatusCode.Text = "21-In force policy"
        master.ComboAgencyCode.Text = "R2AG"
        Assert.Equal({"Record Save successfully...."}, Answering(Sub() master.btnSAVE.PerformClick()))

        ' olddata moves the policy with its customer's address into the new tables.
        Dim mover As olddata = Perfect_Agent_Plus.My.MyProject.Forms.olddata
        mover.Show()
        Application.DoEvents()
        Assert.Equal(0, Query("select * from PolicyMaster").Rows.Count)
        Assert.Equal("3", Query("select StatusCode from NewPolicyMaster where PolicyNumber='R2000001'").Rows(0)(0))
        ' The customer's birth date (Policy Master's PMdobDD/MM/YYYY) as the SV/Maturity Calculator reads it.
        Assert.Equal("15/06/1980", Query("select DOB from NewPolicyMaster where PolicyNumber='R2000001'").Rows(0)(0))

        Dim report As New ABC_New_Reports
        report.ReportType = "6"
        Shown(report)
        report.GDComboAgencyCode.Text = "R2AG"
        Assert.Empty(Answering(Sub() report.Button3.PerformClick()))
        Assert.Equal(1, report.DataGridView1.Rows.Count)
        Assert.Equal("R2000001", report.DataGridView1.Rows(0).Cells(1).Value)
        Assert.Equal("R2 HOLDER", report.DataGridView1.Rows(0).Cells(2).Value)
        Assert.Equal("814 20 20", report.DataGridView1.Rows(0).Cells(4).Value)
        Assert.Equal(Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), report.DataGridView1.Rows(0).Cells(5).Value)
        Assert.Equal("Address : 7 PARK ROAD,GANDHI NAGAR,PUNE PIN-411001", report.PDFArray(0)(13))
    End Sub

    <Fact>
    Public Sub PolicyMaster_InForceAndLapsedPoliciesAreFoundByCompanyMastersSearchAfterTheMove()
        Dim customers = Shown(New CustomerMaster2())
        customers.ComboNameTitle.Text = "Mr."
        customers.ComboMF.Text = "Male"
        customers.ComboMUM.Text = "Unmarried"
        customers.ComboReligion.Text = "Hindu"
        customers.txtName.Text = "R2 STATUS"
        customers.txtAdd01.Text = "7 PARK ROAD"
        customers.txtColonyName.Text = "GANDHI NAGAR"
        customers.txtCity.Text = "PUNE"
        customers.txtPinCode.Text = "411001"
        customers.DTPDOB.Value = New Date(1980, 6, 15)
        Assert.Empty(Answering(Sub() customers.btnSave.PerformClick()))

        ' Two policies through POLICY_MASTER, one picked as in force (21) and one as lapsed (41).
        Dim master As POLICY_MASTER = Perfect_Agent_Plus.My.MyProject.Forms.POLICY_MASTER
        Shown(master)
        For Each policy In {({"R2S00001", "21-In force policy"}), ({"R2S00002", "41-Lapsed without SV"})}
            master.txtPMCustomerName.Text = "R2 ST"
            Invoke(master, "txtPMCustomerName_KeyUp", master.txtPMCustomerName, New KeyEventArgs(Keys.T))
            master.DataGridView1.CurrentCell = master.DataGridView1(0, 0)
            Invoke(master, "DataGridView1_CellClick", master.DataGridView1, New DataGridViewCellEventArgs(0, 0))
            master.txtPolicyNumber.Text = policy(0)
            master.txtDOCdd.Text = CStr(Today.Day)
            master.txtDOCmm.Text = CStr(Today.Month)
            master.txtDOCyyyy.Text = CStr(Today.Year)
            master.txtPlanCode.Text = "814"
            master.txtSA.Text = "500000"
            master.txtPolTerm.Text = "20"
            master.txtPrmTerm.Text = "20"
            master.ComboMode.Text = "Yearly"
            master.txtFUPMM.Text = CStr(Today.Month)
            master.txtFUPyyyy.Text = CStr(Today.Year + 1)
            master.txtTotalModalPremium.Text = "26000"
            master.ComboStatusCode.Text = policy(1)
            master.ComboAgencyCode.Text = "R2AG"
            Assert.Equal({"Record Save successfully...."}, Answering(Sub() master.btnSAVE.PerformClick()))
        Next
        Assert.Equal({"21", "41"}, Query("select PMStatusCode from PolicyMaster where PMPolicyNumber like 'R2S%' order by PMPolicyNumber").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))

        ' The move at Main's start, then Company Master's search by the customer's name.
        Dim mover As olddata = Perfect_Agent_Plus.My.MyProject.Forms.olddata
        mover.Show()
        Application.DoEvents()
        Dim f = Shown(New CreateCompany())
        f.txtPolName.Text = "R2 STATUS"
        Invoke(f, "txtPolName_KeyUp", f.txtPolName, New KeyEventArgs(Keys.S))
        Assert.Equal({"R2S00001 INFORCED", "R2S00002 LAPSED"}, f.D2.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & " " & r.Cells(9).Value).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub AgentMaster_SavedAgencyIsOfferedByTheReportsAndTheEmptyCodeIsRefused()
        Dim f = Shown(New AgentMaster())
        Assert.Contains("Agency Code should not blank.", Answering(Sub() f.btnSave.PerformClick()))

        f.txtAgencyCode.Text = "R2AGT"
        f.txtName.Text = "RAM AGENT"
        f.txtAdd01.Text = "1 MAIN ROAD"
        f.txtColonyName.Text = "SHIVAJI NAGAR"
        f.txtCity.Text = "PUNE"
        f.txtPinCode.Text = "411005"
        f.txtMobileNo.Text = "9800000001"
        f.txtDOB.Text = "01/02/1980"
        Assert.Equal({"Record Inserted Successfully.."}, Answering(Sub() f.btnSave.PerformClick()))

        Dim row = Query("select AgencyName, AgencyMobileNumber, AgencyEmailid, AgencyReligion from AgencyMaster where AgencyCode='R2AGT'").Rows(0)
        Assert.Equal("RAM AGENT", row(0))
        Assert.Equal("9800000001", row(1))
        Assert.Equal("0", row(2))
        Assert.Equal("Senior Business Associate", row(3))
        Assert.Equal("N", Query("select TotalPolStatus from WebRro where AgencyCode='R2AGT'").Rows(0)(0))
        Assert.Contains(f.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "R2AGT")

        Dim report As New ABC_New_Reports
        report.ReportType = "1"
        Shown(report)
        Assert.Contains("R2AGT", report.GDComboAgencyCode.Items.Cast(Of Object)().Select(Function(i) CStr(i)))

        ' A second agent, whose date of birth is not typed, is stored without the first one's.
        f.txtAgencyCode.Text = "R2AG2"
        f.txtName.Text = "RAM AGENT"
        f.txtAdd01.Text = "1 MAIN ROAD"
        f.txtColonyName.Text = "SHIVAJI NAGAR"
        f.txtCity.Text = "PUNE"
        f.txtPinCode.Text = "411005"
        Assert.Equal({"Record Inserted Successfully.."}, Answering(Sub() f.btnSave.PerformClick()))
        Assert.Equal("01/02/1980", Query("select agtdob from AgencyMaster where AgencyCode='R2AGT'").Rows(0)(0))
        Assert.DoesNotContain("1980", CStr(Query("select agtdob from AgencyMaster where AgencyCode='R2AG2'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub BranchMaster_SavedBranchIsOfferedByThePolicyMaster()
        Execute("delete from CompanyNames")
        Execute("insert into CompanyNames (CompanyName) values ('LIC')")
        Dim f = Shown(New BranchMaster())
        f.txtBranchCode.Text = "R2B1"
        f.txtBranchName.Text = "PUNE CITY"
        f.txtName.Text = "SHAH"
        f.txtCity.Text = "PUNE"
        Assert.Equal({"Record Saved Successfully....."}, Answering(Sub() f.btnSave.PerformClick()))

        Dim row = Query("select BranchName, BranchCompanyName, BranchManagerNametitle, BranchPinCode from BranchMaster where BranchCode='R2B1'").Rows(0)
        Assert.Equal("PUNE CITY", row(0))
        Assert.Equal("LIC", row(1))
        Assert.Equal("Mr.", row(2))
        Assert.Equal("0", row(3))

        Dim master As POLICY_MASTER = Perfect_Agent_Plus.My.MyProject.Forms.POLICY_MASTER
        Shown(master)
        Assert.Contains("R2B1", master.ComboBRANCHCODE.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
    End Sub

    <Fact>
    Public Sub BranchMaster_ClickedRowFillsTheBoxesAndDeleteRemovesTheBranch()
        Execute("delete from BranchMaster")
        Dim f = Shown(New BranchMaster())
        f.txtBranchCode.Text = "201"
        f.txtBranchName.Text = "PUNE CITY"
        f.txtName.Text = "SHAH"
        f.txtCity.Text = "PUNE"
        f.txtPinCode.Text = "411004"
        Answering(Sub() f.btnSave.PerformClick())
        f.DataGridView1.CurrentCell = f.DataGridView1(1, 0)
        Invoke(f, "DataGridView1_CellClick1", f.DataGridView1, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal({"201", "PUNE CITY", "Mr.", "SHAH", "PUNE", "411004"}, {f.txtBranchCode.Text, f.txtBranchName.Text, f.ComboNameTitle.Text, f.txtName.Text, f.txtCity.Text, f.txtPinCode.Text})

        Assert.Equal({"Do you want to Delete this Record ?", "Record Deleted Successfully......"}, Answering(Sub() f.btnDelete.PerformClick(), "Yes"))
        Assert.Equal(0, Query("select * from BranchMaster").Rows.Count)
    End Sub

    <Fact>
    Public Sub FamilyMaster_ClickedRowShowsGenderMaritalStatusAndReligionInTheirBoxes()
        Execute("delete from NewFamilyMaster")
        Dim f = Shown(New frmFamily())
        f.txtName.Text = "R2 FAMILY"
        f.txtAdd01.Text = "9 HILL ROAD"
        f.txtColonyName.Text = "KOTHRUD"
        f.txtCity.Text = "PUNE"
        f.ComboMF.Text = "Female"
        f.ComboMUM.Text = "Unmarried"
        f.ComboReligion.Text = "Jain"
        Answering(Sub() f.btnSave.PerformClick())
        f.DataGridView1.CurrentCell = f.DataGridView1(0, 0)
        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal({"R2 FAMILY", "Female", "Unmarried", "Jain"}, {f.txtName.Text, f.ComboMF.Text, f.ComboMUM.Text, f.ComboReligion.Text})
        ' Saving the clicked family keeps a changed e-mail.
        f.txtEmailId.Text = "r2family@mail.example"
        Assert.Equal({"Record has been Updated Successfully..."}, Answering(Sub() f.btnSave.PerformClick()))
        Assert.Equal("r2family@mail.example", Query("select FamilyEmail from NewFamilyMaster").Rows(0)(0))
        ' A delete the database refuses tells the user why, and the family stays.
        Execute("create trigger r2_refuse before delete on NewFamilyMaster begin select raise(abort, 'R2 disk full'); end")
        Try
            Assert.Contains("R2 disk full", String.Join("", Answering(Sub() f.btnDelete.PerformClick(), "Yes")))
        Finally
            Execute("drop trigger r2_refuse")
        End Try
        Assert.Equal(1, Query("select * from NewFamilyMaster").Rows.Count)
    End Sub

    <Fact>
    Public Sub CompanyMaster_DetachFreesTheCheckedPoliciesOfThePickedCompany()
        Execute("insert into NewCompanyMaster (ComCode, ComName, ComAdd1, ComAdd2, ComAdd3, ComPIN, ComConPersionName, ComConPersionMob, ComLand, ComEmail) values (?,?,'','','','','','','','')", "CO9", "R2 TRADERS")
        For Each policy As String In {"R2CO0001", "R2CO0002"}
            Execute("insert into NewPolicyMaster (PolicyNumber, CusName, CusCompanyCode, PlanCode, Term, PPT, DOC, FUP, SumAssured, Mode, StatusCode) values (?,?,?,?,?,?,?,?,?,?,?)",
                    policy, "R2 HOLDER", "CO9", "814", 20, 20, "15/03/2015", "15/03/2025", 500000, "Yly", "3")
        Next
        Dim f = Shown(New CreateCompany())
        f.Button12.PerformClick()
        Dim company = f.ClosePol.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "CO9")
        f.ClosePol.CurrentCell = company.Cells(0)
        Invoke(f, "ClosePol_CellClick", f.ClosePol, New DataGridViewCellEventArgs(0, company.Index))
        Assert.Equal(2, f.D3.Rows.Count)
        For Each r As DataGridViewRow In f.D3.Rows
            r.Cells(0).Value = True
        Next
        f.Button2.PerformClick()
        Assert.Equal(0, f.D3.Rows.Count)
        Assert.Equal({"CO0", "CO0"}, Query("select CusCompanyCode from NewPolicyMaster where CusName='R2 HOLDER'").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub Loan_SavedLoanIsListedAndLoanInterestCalculatesOnIt()
        Execute("delete from LoanMaster")
        Dim doc As Date = Today.AddYears(-5)
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, DOC) values (?,?,?)", "R2LN0001", "R2 HOLDER", D(doc))
        ' A second policy whose loan's BPI fell due 15 months ago, on the DOC day.
        Dim due As Date = Today.AddMonths(-15)
        due = New Date(due.Year, due.Month, 28)
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, DOC) values (?,?,?)", "R2LN0003", "R2 HOLDER", D(due.AddYears(-5)))
        ' A third policy whose DOC, on the 5th, falls in the month nine months ago.
        Dim anniversary As Date = Today.AddMonths(-9)
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, DOC) values (?,?,?)", "R2LN0004", "R2 HOLDER", D(New Date(anniversary.Year - 5, anniversary.Month, 5)))
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, DOC) values (?,?,?)", "R2LN0005", "R2 HOLDER", D(New Date(anniversary.Year - 5, anniversary.Month, 5)))
        ' A fourth whose DOC, on the 1st, falls in the month a year ago.
        Dim firstDay As Date = Today.AddMonths(-12)
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, DOC) values (?,?,?)", "R2LN0006", "R2 HOLDER", D(New Date(firstDay.Year - 5, firstDay.Month, 1)))
        Dim f = Shown(New Loan())
        f.ComboPolicyNo.SelectedItem = "R2LN0001"
        Assert.Equal("R2 HOLDER", f.txtName.Text)
        f.txtLoanAmount.Text = "50000"
        f.txtRate.Text = "9"
        f.DTPLoanDate.Value = Today.AddMonths(-2)
        f.DTPBPIDue.Value = Today.AddMonths(1)
        f.txtBPIAmount.Text = "1561.64"
        Assert.Equal({"Record Saved"}, Answering(Sub() f.btnSave.PerformClick()))
        Dim loan = Query("select LMPolicyNumber, LMname, LMLoanAmount, LMlirate, LMDDMMYYYY, LMdocDDMMYYYY, LMnxtDDMMYYYY, LMBPIdueMM from LoanMaster").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"R2LN0001", "R2 HOLDER", "50000", "9", D(Today.AddMonths(-2)), D(doc), D(Today.AddMonths(1)), CStr(Today.AddMonths(1).Month)}, loan.ItemArray.Select(Function(v) CStr(v)))
        Assert.Equal("R2LN0001", f.DataGridView1(1, 0).Value)

        ' Loan Interest, from the Loan form: the interest of a loan whose BPI is not yet due is its BPI amount.
        f.btnInterest.PerformClick()
        Dim interest As loanInterest = Perfect_Agent_Plus.My.MyProject.Forms.loanInterest
        forms.Add(interest)
        interest.ComboLIDpolicyNo.Text = "R2LN0001"
        Answering(Sub() interest.btnCALCULATE.PerformClick())
        Assert.Equal("1561.64", interest.txtLIDinterestAMOUNT.Text)
        ' It is worked up to that BPI due date: one in December, or in the first half of a year, keeps its month and year.
        For Each dueMonth As Integer In {12, 3}
            Execute("update LoanMaster set LMBPIdueMM=?, LMBPIdueYYYY=? where LMPolicyNumber='R2LN0001'", dueMonth, Today.Year + 1)
            Answering(Sub() interest.btnCALCULATE.PerformClick())
            Assert.Equal({CStr(dueMonth), CStr(Today.Year + 1)}, {interest.ComboLIDcalMM.Text, interest.ComboLIDcalYYYY.Text})
        Next

        ' A loan of 50000 at 10 % taken on the 10th four months before that BPI due date: two whole
        ' half-years have passed since, so the interest is the BPI plus 50000 * (1.05 ^ 2 - 1), once.
        f.ComboPolicyNo.SelectedItem = "R2LN0003"
        f.txtLoanAmount.Text = "50000"
        f.txtRate.Text = "10"
        f.DTPLoanDate.Value = New Date(due.AddMonths(-4).Year, due.AddMonths(-4).Month, 10)
        f.DTPBPIDue.Value = due
        f.txtBPIAmount.Text = "1913.24"
        Answering(Sub() f.btnSave.PerformClick())
        interest.ComboLIDpolicyNo.Text = "R2LN0003"
        Answering(Sub() interest.btnCALCULATE.PerformClick())
        Assert.Equal("7038.24", interest.txtLIDinterestAMOUNT.Text)

        ' A second loan of 20000 on the same policy: Calculate shows the two loans' BPI and interest
        ' together, and Update Loan Interest stores each loan's own interest.
        f.ComboPolicyNo.SelectedItem = "R2LN0003"
        f.txtLoanAmount.Text = "20000"
        f.txtRate.Text = "10"
        f.DTPLoanDate.Value = New Date(due.AddMonths(-4).Year, due.AddMonths(-4).Month, 10)
        f.DTPBPIDue.Value = due
        f.txtBPIAmount.Text = "765.30"
        Answering(Sub() f.btnSave.PerformClick())
        Answering(Sub() interest.btnCALCULATE.PerformClick())
        Assert.Equal("9853.54", interest.txtLIDinterestAMOUNT.Text)
        Answering(Sub() interest.btnUpdateLoanInt.PerformClick())
        Assert.Equal({2815.0, 7038.0}, Query("select LMtotalIntDue from LoanMaster where LMPolicyNumber='R2LN0003' order by LMLoanAmount").Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(0))))

        ' A loan of 50000 at 10 % taken on the 20th of that anniversary month: its BPI of 5 months and
        ' 15 days runs to the next anniversary, three months ago, so no half-year is compounded yet.
        f.ComboPolicyNo.SelectedItem = "R2LN0004"
        f.txtLoanAmount.Text = "50000"
        f.txtRate.Text = "10"
        f.DTPLoanDate.Value = New Date(anniversary.Year, anniversary.Month, 20)
        Answering(Sub() f.btnSave.PerformClick())
        Answering(Sub() interest.btnUpdateLoanInt.PerformClick())
        Assert.Equal(2289.0, CDbl(Query("select LMtotalIntDue from LoanMaster where LMPolicyNumber='R2LN0004'").Rows(0)(0)))

        ' A loan of 20000 at 9 % taken on that anniversary day itself has no BPI: both Calculate and the
        ' update work its one whole half-year on its own amount, 20000 * 4.5 %.
        f.ComboPolicyNo.SelectedItem = "R2LN0005"
        f.txtLoanAmount.Text = "20000"
        f.txtRate.Text = "9"
        f.DTPLoanDate.Value = New Date(anniversary.Year, anniversary.Month, 5)
        f.DTPBPIDue.Value = f.DTPLoanDate.Value
        f.txtBPIAmount.Text = "0"
        Answering(Sub() f.btnSave.PerformClick())
        interest.ComboLIDpolicyNo.Text = "R2LN0005"
        Answering(Sub() interest.btnCALCULATE.PerformClick())
        Assert.Equal("900", interest.txtLIDinterestAMOUNT.Text)
        Answering(Sub() interest.btnUpdateLoanInt.PerformClick())
        Assert.Equal(900.0, CDbl(Query("select LMtotalIntDue from LoanMaster where LMPolicyNumber='R2LN0005'").Rows(0)(0)))

        ' A loan of 50000 at 10 % taken on the 20th the month before that DOC month: its BPI of 11 days
        ' fell due on the 1st a year ago, so two whole half-years have passed since, whatever the loan day.
        f.ComboPolicyNo.SelectedItem = "R2LN0006"
        f.txtLoanAmount.Text = "50000"
        f.txtRate.Text = "10"
        f.DTPLoanDate.Value = New Date(firstDay.AddMonths(-1).Year, firstDay.AddMonths(-1).Month, 20)
        f.DTPBPIDue.Value = New Date(firstDay.Year, firstDay.Month, 1)
        f.txtBPIAmount.Text = "150.68"
        Answering(Sub() f.btnSave.PerformClick())
        interest.ComboLIDpolicyNo.Text = "R2LN0006"
        Answering(Sub() interest.btnCALCULATE.PerformClick())
        Assert.Equal("5275.68", interest.txtLIDinterestAMOUNT.Text)
        Answering(Sub() interest.btnUpdateLoanInt.PerformClick())
        Assert.Equal(5276.0, CDbl(Query("select LMtotalIntDue from LoanMaster where LMPolicyNumber='R2LN0006'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Loan_ClickedLoanIsChangedBySaveAndRemovedByDelete()
        Execute("delete from LoanMaster")
        Execute("insert into LoanMaster (LMid, LMPolicyNumber, LMname, LMLoanAmount, LMlirate, LMDDMMYYYY, LMdocDDMMYYYY, LMnxtDDMMYYYY, LMbpiAmtDue) values (?,?,?,?,?,?,?,?,?)",
                "7", "R2LN0002", "R2 HOLDER", 20000, 9, "10/02/2024", "15/12/2015", "15/06/2024", 600)
        Dim f = Shown(New Loan())
        f.DataGridView1.CurrentCell = f.DataGridView1(0, 0)
        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal({"7", "R2LN0002", "20000", "10/02/2024", "15/06/2024"}, {f.txtId.Text, f.ComboPolicyNo.Text, f.txtLoanAmount.Text, f.DTPLoanDate.Text, f.DTPBPIDue.Text})
        f.txtRate.Text = "9.5"
        Answering(Sub() f.btnSave.PerformClick())
        Assert.Equal({"7", "9.5", "600"}, Query("select LMid, LMlirate, LMbpiAmtDue from LoanMaster").Rows.Cast(Of DataRow)().Single().ItemArray.Select(Function(v) CStr(v)))

        f.DataGridView1.CurrentCell = f.DataGridView1(0, 0)
        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, 0))
        Answering(Sub() f.btnDelete.PerformClick(), "Yes")
        Assert.Equal(0, Query("select * from LoanMaster").Rows.Count)
        Assert.Equal(0, f.DataGridView1.Rows.Count)
    End Sub

    <Fact>
    Public Sub PartPayment_ClickedPaymentOfAPolicyWithTwoIsShownAndDeleteRemovesOnlyIt()
        Execute("delete from Partpayment")
        For Each p In {({"CC1", 100}), ({"CC2", 200})}
            Execute("insert into Partpayment (Cid, PName, Ppolicy, PCommDate, PFUP, Pplan, Pterm, Pppt, PMode, PPremium, PPayDate, PBalance, PAmtDeposit, PRebate, PAgentCode, POtherDetails) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                    p(0), "R2 HOLDER", "R2PP0001", "15/12/2015", "15/06/2024", "814", 20, 20, "Yly", 5000, "10/02/2024", 0, p(1), 0, "R2AG", "")
        Next
        Dim f = Shown(New partpayment())
        f.DataGridView2.CurrentCell = f.DataGridView2(0, 0)
        Invoke(f, "DataGridView2_CellClick", f.DataGridView2, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal({"CC1", "100"}, {f.CCode.Text, f.PAmtDeposit.Text})
        Answering(Sub() f.Button4.PerformClick(), "Yes")
        Assert.Equal({"CC2"}, Query("select Cid from Partpayment").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub FamilyMaster_SavedFamilyUnderTheNextCodeIsChartedByThePremiumCalendar()
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencySerial) values (?,?,?)", "R2AG", "R2 Agent", 0)
        Dim f = Shown(New frmFamily())
        Dim code As String = f.txtFamilyCode.Text
        Assert.StartsWith("FA", code)
        f.txtName.Text = "R2 FAMILY"
        f.txtAdd01.Text = "9 HILL ROAD"
        f.txtColonyName.Text = "KOTHRUD"
        f.txtCity.Text = "PUNE"
        f.txtMobileNo.Text = "9800000002"
        ' A save the database refuses tells the user why; the form keeps the family for the next try.
        Execute("create trigger r2_refuse before insert on NewFamilyMaster begin select raise(abort, 'R2 disk full'); end")
        Try
            Assert.Contains("R2 disk full", String.Join("", Answering(Sub() f.btnSave.PerformClick())))
        Finally
            Execute("drop trigger r2_refuse")
        End Try
        Assert.Equal({"Record has been Saved Successfully.. "}, Answering(Sub() f.btnSave.PerformClick()))
        Assert.Equal("R2 FAMILY", Query("select FamilyName from NewFamilyMaster where FamilyCode=?", code).Rows(0)(0))

        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, CusFamilyCode, PlanCode, Term, PPT, DOC, FUP, SumAssured, Mode, Premium, StatusCode, AgencyCode) values (?,?,?,?,?,?,?,?,?,?,?,?,?)",
                "R2FAM001", "R2 HOLDER", code, "814", 20, 20, "15/08/2020", "15/08/2024", 500000, "Yly", 25000, "3", "R2AG")
        Dim calendar = Shown(New PolicyCalender())
        calendar.ComboAgencyCode.SelectedItem = "R2AG"
        calendar.btnShowAllPoliciesofSelectedCustomer.PerformClick()
        Dim family = calendar.TotalFamily.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = code)
        Assert.Equal("R2 FAMILY", CStr(family.Cells(1).Value))
        Assert.Equal("9800000002", CStr(family.Cells(5).Value))
        Assert.Equal("1", CStr(family.Cells(8).Value))
    End Sub

    <Fact>
    Public Sub SetPass_WrongOldPasswordIsRefusedAndTheRightOneSetsTheNewPassword()
        Execute("delete from NewPerfectClient")
        Execute("insert into NewPerfectClient (PCCode, PCName, PCPassword) values (?, ?, ?)", "PC1", "R2 AGENT", "old")
        Dim f = Shown(New SetPass())
        f.S1.Text = "wrong" : f.S2.Text = "new1" : f.S3.Text = "new1"
        Assert.Equal({"Invalid Old Password"}, Answering(Sub() f.Button3.PerformClick()))
        Assert.Equal("old", Query("select PCPassword from NewPerfectClient").Rows(0)(0))
        ' A fixed word is no old password either.
        f.S1.Text = "perfect"
        Assert.Equal({"Invalid Old Password"}, Answering(Sub() f.Button3.PerformClick()))
        Assert.Equal("old", Query("select PCPassword from NewPerfectClient").Rows(0)(0))

        f.S1.Text = "old" : f.S3.Text = "new2"
        Assert.Equal({"Confirm Password is Not Same.."}, Answering(Sub() f.Button3.PerformClick()))

        f.S3.Text = "new1"
        Assert.Equal({"Password Updated.."}, Answering(Sub() f.Button3.PerformClick()))
        Assert.Equal("new1", Query("select PCPassword from NewPerfectClient").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DeleteAllData_WrongPasswordKeepsTheAgencysPoliciesAndTheRightOneDeletesThem()
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencySerial) values (?,?,?)", "R2AG", "R2 Agent", 0)
        Execute("insert into NewCustomarMaster (CusCode, PolCode, CusName) values (?,?,?)", "CUR2001", "PCR2001", "R2 HOLDER")
        Execute("insert into NewPolicyMaster (PolicyNumber, PolCode, CusCode, CusName, AgencyCode) values (?,?,?,?,?)", "R2DEL001", "PCR2001", "CUR2001", "R2 HOLDER", "R2AG")
        Execute("insert into NewPolicyMaster (PolicyNumber, PolCode, CusCode, CusName, AgencyCode) values (?,?,?,?,?)", "R2KEEP01", "PCR2002", "CUR2002", "R2 OTHER", "R2OTHER")
        Dim f = Shown(New ReFreshMain())
        f.GDComboAgencyCode.SelectedItem = "R2AG"
        Assert.Equal(1, f.DataGridView1.Rows.Count)

        f.txtPass.Text = "wrong"
        Assert.Equal({"Please Enter Password"}, Answering(Sub() f.btnUpdate.PerformClick()))
        Assert.Equal(1, Query("select * from NewPolicyMaster where PolicyNumber='R2DEL001'").Rows.Count)

        f.txtPass.Text = "perfect"
        Assert.Equal({"Completed.."}, Answering(Sub() f.btnUpdate.PerformClick()))
        Assert.Equal(0, Query("select * from NewPolicyMaster where PolicyNumber='R2DEL001'").Rows.Count)
        Assert.Equal(0, Query("select * from NewCustomarMaster where CusCode='CUR2001'").Rows.Count)
        Assert.Equal(1, Query("select * from NewPolicyMaster where PolicyNumber='R2KEEP01'").Rows.Count)
    End Sub

    <Fact>
    Public Sub AccountTransaction_UpdateAndDeleteTouchOnlyTheClickedTransaction()
        Execute("delete from Bank_Transaction")
        For Each r As String In {"first", "second", "third"}
            Execute("insert into Bank_Transaction (Acno, Cname, Bname, Ttype, Datet, cheqno, Cheqparty, Cheqdetail, Tremark) values (?,?,?,?,?,?,?,?,?)",
                    "SB-100", "9800000001", "STATE BANK", "Deposit", "01/04/2024", "C-" & r, "P " & r, "D " & r, r)
        Next
        Dim f = Shown(New Accountran())
        Dim click = Sub(i As Integer)
                        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(i).Cells(0)
                        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, i))
                    End Sub
        Dim remarks = Function() Query("select Tremark from Bank_Transaction order by cheqno").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()

        click(1)
        f.remark.Text = "second edited"
        Assert.Equal({"Record Update Successfully"}, Answering(Sub() f.Button4.PerformClick()))
        Assert.Equal({"first", "second edited", "third"}, remarks())

        click(2)
        Assert.Equal({"Do you want to delete record ?", "Delete Record Successfully......."}, Answering(Sub() f.Button6.PerformClick(), "Yes"))
        Assert.Equal({"first", "second edited"}, remarks())
    End Sub

    <Fact>
    Public Sub CustomerMaster_ClickingACustomerWithoutATitleBringsTheCustomerToForm1()
        Execute("insert into CustomerMaster (CustomerName, CustomerNameTitle) values (?, ?)", "R2 NOTITLE", Nothing)
        Dim code As String = CStr(Query("select CustomerCode from CustomerMaster where CustomerName='R2 NOTITLE'").Rows(0)(0))
        Dim f = Shown(Perfect_Agent_Plus.My.MyProject.Forms.CustomerMaster)
        Dim row As Integer = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = code).Index
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(row).Cells(1)
        Assert.Equal({"Please click 'Save As Prospect'"}, Answering(Sub() Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(1, row))))
        Assert.Equal(code, Perfect_Agent_Plus.My.MyProject.Forms.Form1.txtCustomerCode.Text)
        Assert.Equal("R2 NOTITLE", Perfect_Agent_Plus.My.MyProject.Forms.Form1.txtName.Text)
    End Sub

    <Fact>
    Public Sub ImportExcel_AddsTheSheetsPoliciesOnceAndTheInForceReportListsThem()
        Dim workbook As String = System.IO.Path.Combine(Application.StartupPath, "Other", "ExcelPolicy.xls")
        Keep(workbook)
        Dim doc As Date = Today.AddYears(-3)
        Dim fup As Date = Today.AddMonths(-1)
        WriteSheet(workbook, {
            {"PolicyNo", "Name", "Add1", "Add2", "Add3", "Email", "Mobile", "DOB", "Plan", "Term", "PPT", "SA", "Mode", "Premium", "DOC", "FUP", "Family", "FamilyCode"},
            {"987000001", "sita devi", "1 road", "", "pune", "", "98", "15/06/1980", "814", "20", "20", "300000", "Yly", "15000", D(doc), D(fup), "", ""},
            {"9870002", "too short", "", "", "", "", "", "", "814", "20", "20", "1", "Yly", "1", D(doc), D(fup), "", ""}})
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencySerial) values (?,?,?)", "R2AG", "R2 Agent", 0)
        Dim f = Shown(New ImportExel())
        f.GDComboAgencyCode.SelectedItem = "R2AG"
        f.cmd_import.PerformClick()
        Assert.Equal(2, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))

        Assert.Equal({"Process Completed"}, Answering(Sub() f.Button1.PerformClick()))
        Assert.Equal({"Process Completed"}, Answering(Sub() f.Button1.PerformClick()))

        Dim policies = Query("select PolicyNumber, CusName, DOM, StatusCode, DOB from NewPolicyMaster where AgencyCode='R2AG'")
        Assert.Equal(1, policies.Rows.Count)
        Assert.Equal("987000001", policies.Rows(0)(0))
        Assert.Equal("SITA DEVI", policies.Rows(0)(1))
        Assert.Equal(D(doc.AddYears(20)), policies.Rows(0)(2))
        Assert.Equal("3", CStr(policies.Rows(0)(3)))
        Assert.Equal("15/06/1980", policies.Rows(0)(4))

        Dim report As New ABC_New_Reports
        report.ReportType = "11"
        Shown(report)
        report.GDComboAgencyCode.Text = "R2AG"
        Assert.Empty(Answering(Sub() report.Button3.PerformClick()))
        Assert.Equal(1, report.DataGridView1.Rows.Count)
        Assert.Equal("987000001", report.DataGridView1.Rows(0).Cells(1).Value)
        Assert.Equal("Total : 1", report.Totallbl.Text)
    End Sub

    <Fact>
    Public Sub LicData_ImportsTheCdTextFileIntoThePolicyCustomerAndFamilyMasters()
        Dim line As New Text.StringBuilder(New String(" "c, 260))
        Dim put = Sub(position As Integer, value As String) line.Remove(position - 1, value.Length).Insert(position - 1, value)
        put(1, "BR01")              ' branch
        put(6, "R2L000001")         ' policy number
        put(33, "21")               ' status
        put(35, "15032015")         ' DOC dd mm yyyy
        put(43, "814")              ' plan
        put(46, "20")               ' term
        put(48, "20")               ' premium term
        put(50, "000500000")        ' sum assured
        put(59, "Y")                ' mode
        put(60, "0002600000")       ' premium in paise
        put(70, "15061980")         ' DOB
        put(78, "03")               ' FUP month
        put(80, "2025")             ' FUP year
        put(90, "MR. RAM KUMAR")    ' name with its title
        put(130, "12 MG ROAD")
        put(165, "CAMP")
        put(200, "PUNE")
        put(235, "411001")
        put(243, "R2LAG001")        ' agency
        put(251, "DO000001")        ' development officer
        Dim text As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "R2LicCd.txt")
        Keep(text)
        System.IO.File.WriteAllText(text, line.ToString() & vbCrLf)

        Dim f = Shown(New LICDATA())
        ' The file dialog is given the file, the message boxes after it are answered OK.
        Dim messages As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    If box.GetType().Name = "DialogForm" Then f.OpenFileDialog1.FileName = text Else messages.Add(MessageBoxGuardAttribute.TextOf(box))
                    Dim ok = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                    If ok IsNot Nothing AndAlso box.GetType().Name <> "DialogForm" Then ok.PerformClick() Else box.Close()
                Next
            End Sub
        answer.Start()
        f.cmd_import.PerformClick()
        answer.Dispose()

        Assert.Equal({"Total No Of Records in Policy Master And Customer Master is 1", "Building Family Master", "Data has been Saved Successfully..."}, messages)
        Dim policy = Query("select PMCustomerName, PMPlanCode, PMsumassured, PMPolicyTerm, PMMode, PMtotalModalpremium, PMfupMM, PMfupYYYY, PMagencyCode, PMstatuscode, PMCustomerCode from PolicyMaster where PMPolicyNumber='R2L000001'").Rows(0)
        Assert.Equal("RAM KUMAR", policy(0))
        Assert.Equal("814", CStr(policy(1)))
        Assert.Equal(500000.0, CDbl(policy(2)))
        Assert.Equal(20, CInt(policy(3)))
        Assert.Equal("Yearly", policy(4))
        Assert.Equal(26000.0, CDbl(policy(5)))
        Assert.Equal(3, CInt(policy(6)))
        Assert.Equal(2025, CInt(policy(7)))
        Assert.Equal("R2LAG001", policy(8))
        Dim customer = Query("select CustomerNameTitle, CustomerName, CustomerCity, CustomerPinCode, CustomerDOB, CustomerFamilyCode from CustomerMaster where CustomerCode=?", policy(10)).Rows(0)
        Assert.Equal("MR.", customer(0))
        Assert.Equal("RAM KUMAR", customer(1))
        Assert.Equal("PUNE", customer(2))
        Assert.Equal("15/06/1980", customer(4))
        Assert.Equal(CStr(customer(5)), CStr(Query("select FamilyCode from FamilyMaster where FamilyName='RAM KUMAR'").Rows(0)(0)))
    End Sub

    ' ---- helpers ----

    Private Function Shown(Of T As Form)(ByVal f As T) As T
        forms.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Notes a file's contents (Nothing when absent) so that Dispose puts it back.</summary>
    Private Sub Keep(ByVal path As String)
        files(path) = If(System.IO.File.Exists(path), System.IO.File.ReadAllBytes(path), Nothing)
    End Sub

    ''' <summary>A workbook of one sheet, Sheet1, with the rows given as text (an .xlsx package; the engine reads a workbook by its content).</summary>
    Private Shared Sub WriteSheet(ByVal path As String, ByVal cells As String(,))
        Dim rows As New Text.StringBuilder
        For r As Integer = 0 To cells.GetLength(0) - 1
            rows.Append("<row r=""" & (r + 1) & """>")
            For c As Integer = 0 To cells.GetLength(1) - 1
                If cells(r, c) <> "" Then rows.Append("<c r=""" & ChrW(65 + c) & (r + 1) & """ t=""inlineStr""><is><t>" & Security.SecurityElement.Escape(cells(r, c)) & "</t></is></c>")
            Next
            rows.Append("</row>")
        Next
        Dim parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & rows.ToString() & "</sheetData></worksheet>"}}
        If System.IO.File.Exists(path) Then System.IO.File.Delete(path)
        Using zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(path, IO.Compression.ZipArchiveMode.Create)
            For Each part In parts
                Using w As New IO.StreamWriter(zip.CreateEntry(part.Key).Open())
                    w.Write(part.Value)
                End Using
            Next
        End Using
    End Sub

    Private Shared Function D(ByVal value As Date) As String
        Return value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

End Class
