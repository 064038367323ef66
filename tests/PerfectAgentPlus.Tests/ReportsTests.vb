Imports System.Globalization
Imports Perfect_Agent_Plus

''' <summary>
''' The personal reports (ABC_New_Reports), the reminder intimations (Intemation), the
''' listings (policy register by range, business performance, paid-up, money-back revivals, SB due,
''' closed policies) and the EMI calculator, each driven through its own handlers on the
''' PerfectNDB.mdb laid beside the program. Rows a test adds are removed again.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class ReportsTests
    Implements IDisposable

    Private Const Agency As String = "H7-RPT"
    Private ReadOnly savedCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly forms As New List(Of Form)
    Private ReadOnly savedSB As DataTable = Query("select * from SBMaster")
    Private ReadOnly savedLateFees As DataTable = Query("select * from lateFeeTable")

    Public Sub New()
        ' The program sets the user's short and long date formats to dd/MM/yyyy (Common.DateChangeSystemFormate).
        Dim culture As CultureInfo = CType(New CultureInfo("en-GB").Clone(), CultureInfo)
        culture.DateTimeFormat.LongDatePattern = "dd/MM/yyyy"
        Threading.Thread.CurrentThread.CurrentCulture = culture
        Clean()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In forms
            f.Close()
        Next
        Clean()
        Restore("SBMaster", savedSB)
        Restore("lateFeeTable", savedLateFees)
        Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    <Fact>
    Public Sub PremiumDueReport_ListsThePolicyDueThisMonthAndItsTotals()
        AddPolicy("H7000001", Today.AddYears(-3), 20, Today, "814", 25000)
        AddPolicy("H7000002", Today.AddYears(-4), 20, Today.AddYears(-1), "814", 30000)

        Dim report As ABC_New_Reports = RunReport("1")

        Assert.Equal("Premium Due Statement", report.reportlbl.Text)
        Assert.Equal(1, report.DataGridView1.Rows.Count)
        Assert.Equal("H7000001", report.DataGridView1.Rows(0).Cells(1).Value)
        Assert.Equal("Total : 1", report.Totallbl.Text)
        Assert.Equal("25000", report.txtPremium.Text)
        Assert.Equal(1, report.PDFArray.Count)
    End Sub

    <Fact>
    Public Sub SurvivalBenefitReport_ListsThe820PolicyWhoseFifthYearFallsThisMonth()
        AddPolicy("H7000003", Today.AddYears(-5), 20, Today.AddMonths(1), "820", 20000)
        AddPolicy("H7000004", Today.AddYears(-4), 20, Today.AddMonths(1), "820", 20000)

        Dim report As ABC_New_Reports = RunReport("7")

        Assert.Equal(1, report.DataGridView1.Rows.Count)
        Assert.Equal("H7000003", report.DataGridView1.Rows(0).Cells(1).Value)
        ' Plan 820 pays 20 % of the sum assured (500000) at 5, 10 and 15 years.
        Assert.Equal("100000", CStr(report.DataGridView1.Rows(0).Cells(8).Value))

        ' The instalment is dated from DOC, so a policy with no maturity date is listed as well.
        AddPolicy("H7000005", Today.AddYears(-5), 20, Today.AddMonths(1), "820", 20000)
        Execute("update NewPolicyMaster set DOM='' where PolicyNumber='H7000005'")
        Assert.Equal(2, RunReport("7").DataGridView1.Rows.Count)
    End Sub

    <Fact>
    Public Sub BirthdayReport_ListsTheCustomerBornThisMonth()
        ' The birth day as MMdd text (mid(CusDOB,4,2)&mid(CusDOB,1,2)) lies between the month's first and
        ' last day as numbers (0101 ... 0131): Jet compares the text with them as numbers.
        AddPolicy("H7000010", Today.AddYears(-3), 20, Today, "814", 25000)
        AddPolicy("H7000011", Today.AddYears(-3), 20, Today, "814", 25000)
        Execute("update NewCustomarMaster set CusDOB=? where CusCode='CHH7000010'", "15/" & Today.ToString("MM") & "/1980")
        Execute("update NewCustomarMaster set CusDOB=? where CusCode='CHH7000011'", "15/" & Today.AddMonths(6).ToString("MM") & "/1980")

        Dim report As ABC_New_Reports = RunReport("13")

        Assert.Equal(1, report.DataGridView1.Rows.Count)
        Assert.Equal("H7000010", report.DataGridView1.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub Intimations_ReducedPaidupListsOnlyPoliciesLapsedAfterThreeYearsOfPremium()
        AddPolicy("H7000005", Today.AddYears(-10), 25, Today.AddYears(-6), "814", 25000)
        AddPolicy("H7000006", Today.AddYears(-2), 25, Today.AddYears(-1), "814", 25000)
        AddPolicy("H7000007", Today.AddYears(-5), 25, Today.AddMonths(-2), "814", 25000)

        Dim form As Intemation = Shown(New Intemation)
        form.GDComboAgencyCode.Text = Agency
        Dim messages As List(Of String) = Answering(Sub() form.Button17.PerformClick())

        Assert.Empty(messages)
        Assert.Equal("Reduced Paidup", form.Label46.Text)
        Assert.True(form.DataGridView5.Visible)
        Assert.Equal(1, form.DataGridView5.Rows.Count)
        Assert.Equal("H7000005", form.DataGridView5.Rows(0).Cells(0).Value)
        Assert.Equal("1", form.Label2.Text)
    End Sub

    <Fact>
    Public Sub ReducedPaidUpReport_ListsThePolicyLapsedAfterThreeYearsOfPremium()
        AddPolicy("H7000080", Today.AddYears(-10), 25, Today.AddYears(-6), "814", 25000)
        AddPolicy("H7000081", Today.AddYears(-2), 25, Today.AddYears(-1), "814", 25000)
        AddPolicy("H7000082", Today.AddYears(-5), 25, Today.AddMonths(-2), "814", 25000)

        Dim report As ABC_New_Reports = RunReport("9")

        Assert.Equal("Total : 1", report.Totallbl.Text)
        Assert.Equal("H7000080", report.DataGridView1.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub Intimations_LapsedLettersPrintEveryColumnOfTheLapsedPolicy()
        AddPolicy("H7000083", Today.AddYears(-3), 20, Today.AddYears(-1), "814", 25000)
        Dim form As Intemation = Shown(New Intemation)
        form.GDComboAgencyCode.Text = Agency
        Answering(Sub() form.Button16.PerformClick())

        Dim text As String = Printed(form)

        Assert.Contains("Lapsed Policies Statement", text)
        Assert.Contains("1 H7000083 Name H7000083", text)
        Assert.Contains("9876543210 " & Agency, text)
    End Sub

    <Fact>
    Public Sub Intimations_PremiumDuePrintsTheDueCommission()
        ' Plan 814 pays 5 % of the premium from the third year on.
        AddPolicy("H7000084", Today.AddYears(-3), 20, Today, "814", 25000)
        Dim form As Intemation = Shown(New Intemation)
        form.GDComboAgencyCode.Text = Agency
        Assert.Empty(Answering(Sub() form.Button13.PerformClick()))

        Dim text As String = Printed(form)

        Assert.Contains("Total Premium : 25000", text)
        Assert.Contains("Total Due Commission : 1250", text)
    End Sub

    <Fact>
    Public Sub Intimations_SurvivalBenefitDuePrintsTheOneRowOfSBMaster()
        Execute("delete from SBMaster")
        Execute("insert into SBMaster (SBPolNumber, SBName, SBfupdd, SBDueMM, SBDueYYYY, SBDOCdd, SBDOCmm, SBDOCyyyy, SBfupMM, sbfupyyyy, SBSA, SBPlanCode, SBPolTerm, SBPrmTerm, SBAmount, SBMobileNo, SBAgencyCode) values ('H7000085','Name H7000085',10,6,2026,10,6,2021,4,2026,500000,'820',20,20,100000,'9876543210',?)", Agency)
        Dim form As Intemation = Shown(New Intemation)

        Assert.Empty(Answering(Sub() form.Button14.PerformClick()))

        Assert.Equal("1", form.Label2.Text)
        Assert.Contains("1 H7000085 Name H7000085 10/06/2026", Printed(form))

        ' With no agency code on record the row is still printed.
        Execute("update SBMaster set SBAgencyCode=NULL")
        Assert.Empty(Answering(Sub() form.Button14.PerformClick()))
        Assert.Contains("1 H7000085 Name H7000085 10/06/2026", Printed(form))
    End Sub

    <Fact>
    Public Sub EmiCalculator_GivesTheInstalmentAndTheScheduleRepaysTheLoan()
        Dim calc As frmCalEMI = Shown(New frmCalEMI)
        calc.txtLoanAmt.Text = "100000"
        calc.txtiRate.Text = "12"
        calc.txtRterm.Text = "0"
        calc.comboMode.SelectedItem = "Monthly"
        ' A term of 0 years has no payments: refused, not an endless instalment.
        Assert.Equal({"Term Breaches parameters"}, Answering(Sub() calc.cmdCalculate.PerformClick()))
        Assert.Equal("", calc.txtEMI.Text)
        calc.txtRterm.Text = "1"
        calc.cmdCalculate.PerformClick()
        Assert.Equal("8884.88", calc.txtEMI.Text)

        ' The schedule opens as a dialog: fill its grid while it is open, then close it.
        Dim rows As New List(Of String())
        Dim filler As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler filler.Tick,
            Sub()
                Dim schedule As frmEMIschedule = Application.OpenForms.OfType(Of frmEMIschedule)().FirstOrDefault()
                If schedule Is Nothing Then Return
                filler.Stop()
                schedule.LoanDate.Value = New Date(2024, 1, 15)
                schedule.cmdFillGrid.PerformClick()
                For Each r As DataGridViewRow In schedule.dgvemi.Rows
                    If Not r.IsNewRow Then rows.Add(r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray())
                Next
                schedule.Close()
            End Sub
        filler.Start()
        calc.cmdSchedule.PerformClick()
        filler.Dispose()

        Assert.Equal(12, rows.Count)
        Assert.Equal("15/02/2024", rows(0)(1))
        Assert.Equal("8885", rows(0)(2))
        Assert.Equal("1000", rows(0)(4))
        Assert.Equal("0", rows(11)(6))
        Assert.Equal("100000", rows(11)(5))
    End Sub

    <Fact>
    Public Sub LateFee_MonthlyPremiumPaidWithinItsFifteenGraceDaysCarriesNoFeeUntilTheGraceEnds()
        ' Due 10 January, paid on the 20th: one premium with its tax, no fee, valid to the 25th (15 days' grace).
        Assert.Equal({"1", "0", "1022.5", "25/01/2025"}, utility.NEWLATEFEE("814", "Monthly", "20/01/2025", "10/01/2025", 1000, 1022.5, "10/01/2015"))
    End Sub

    <Fact>
    Public Sub PolicyRegisterByRange_ListsThisMonthsPoliciesInDocOrderAndSavesThePdf()
        AddAgency()
        AddPolicy("H7000021", Today, 20, Today.AddYears(1), "814", 30000)
        AddPolicy("H7000020", New Date(Today.Year, Today.Month, 1), 20, Today.AddYears(1), "936", 20000)
        AddPolicy("H7000022", Today.AddYears(-1), 20, Today, "814", 25000)
        Dim f As SearchPolicyInRange = Shown(New SearchPolicyInRange)
        f.ComboAgencyCode.SelectedItem = Agency

        Assert.Empty(Answering(Sub() f.btnSearch.PerformClick()))

        Dim rows = f.DV.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
        Assert.Equal({"H7000020", "H7000021"}, rows.Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("936.20.20", CStr(rows(0).Cells(5).Value))
        Assert.Equal("2", f.txtNoOfPolicies.Text)
        Assert.Equal("50000", f.txtPremium.Text)
        Assert.Equal("1000000", f.txtSumAssured.Text)

        ' "Save" writes the register where the save dialog points.
        Dim pdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "H7Register.pdf")
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        f.namewise.Checked = True
        Dim said = SavingTo(pdf, Sub() f.Button2.PerformClick())
        Assert.Equal({"File Has Been Successfully Saved..."}, said)
        Dim back = PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Assert.Equal(1, back.PageCount)
        IO.File.Delete(pdf)
    End Sub

    <Fact>
    Public Sub BusinessPerformance_CountsEachFinancialYearsPoliciesAndSumAssuredBands()
        AddAgency()
        AddPolicy("H7000030", New Date(2022, 5, 15), 20, Today, "814", 10000)
        AddPolicy("H7000031", New Date(2023, 2, 10), 20, Today, "814", 12000)
        AddPolicy("H7000032", New Date(2023, 6, 1), 20, Today, "814", 15000)
        Execute("update NewPolicyMaster set SumAssured=1500000 where PolicyNumber='H7000032'")
        Dim f As Performance = Shown(New Performance)
        f.GDComboAgencyCode.SelectedItem = Agency
        f.ComboBox1.Text = "New Business"

        f.btnShow.PerformClick()

        ' Newest year first: 2023-24 holds one policy, 2022-23 the two of May 2022 and February 2023.
        Assert.Equal({"2023-2024", "2022-2023"}, f.DV1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("1", CStr(f.DV1(1, 0).Value))
        Assert.Equal("15000", CStr(f.DV1(2, 0).Value))
        Assert.Equal("2", CStr(f.DV1(1, 1).Value))
        Assert.Equal("1000000", CStr(f.DV1(3, 1).Value))

        f.ComboBox1.Text = "Sum Assured"
        f.btnShow.PerformClick()
        Assert.Equal("1000001 and Above", f.DV1.Columns(4).HeaderText)
        Assert.Equal({"0", "0", "0", "1"}, Enumerable.Range(1, 4).Select(Function(c) CStr(f.DV1(c, 0).Value)))
        Assert.Equal({"0", "2", "0", "0"}, Enumerable.Range(1, 4).Select(Function(c) CStr(f.DV1(c, 1).Value)))
    End Sub

    <Fact>
    Public Sub PaidupPolicies_ListsOnlyPoliciesLapsedAfterThreeYearsOfPremium()
        AddAgency()
        AddPolicy("H7000040", Today.AddYears(-10), 25, Today.AddYears(-6), "814", 25000)
        AddPolicy("H7000041", Today.AddYears(-2), 25, Today.AddYears(-1), "814", 25000)
        AddPolicy("H7000042", Today.AddYears(-5), 25, Today.AddMonths(-2), "814", 25000)
        Dim f As PaidupPolicy = Shown(New PaidupPolicy)
        f.GDComboAgencyCode.SelectedItem = Agency

        Assert.Empty(Answering(Sub() f.btnGenerateDues.PerformClick()))

        Assert.Equal({"H7000040"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("9876543210", CStr(f.DataGridView1(8, 0).Value))
        Assert.Equal("1", f.txtPolicies.Text)
    End Sub

    <Fact>
    Public Sub MoneyBackRevivals_ListsTheLapsed821WhoseSurvivalBenefitFellDueAndItsDues()
        AddPolicy("H7000050", Today.AddYears(-6), 20, Today.AddYears(-2), "821", 20000)
        AddPolicy("H7000051", Today.AddYears(-6), 20, Today.AddMonths(-1), "821", 20000)
        Execute("update NewPolicyMaster set Mode='Yearly' where AgencyCode=?", Agency)
        Execute("update NewCustomarMaster set CusTitale='Mr.', CusAdd2='Camp', CusAdd3='Pune', CusPIN='411001' where CusCode='CHH7000050'")
        Dim f As ShowMoneyBackRevivals = Shown(New ShowMoneyBackRevivals)

        Dim said = Answering(Sub() f.btnCreateFile.PerformClick())

        Assert.Equal({"SB Revivals Cases=1"}, said)
        Assert.Equal("H7000050", CStr(f.DGV(1, 0).Value))
        ' Three yearly premiums are due (two years back, last year, this year); the 821 pays 15 % of
        ' the sum assured at five years; the dues run to the month after the last premium due.
        Dim row = Query("select MBRNameTitle, MBRPincode, MBRPrmCount1, MBROSPrmAmt1, MBRSBDue1, MBRduetoMM1, MBRduetoYYYY1 from MoneyBackRevivalTable where MBRPolicyno='H7000050'").Rows(0)
        Assert.Equal({"Mr.", "411001", "3", "60000", "75000", CStr(Today.Month), CStr(Today.Year + 1)}, row.ItemArray.Select(Function(v) CStr(v)))

        ' Search again in the same window: the same case is listed.
        Assert.Equal({"SB Revivals Cases=1"}, Answering(Sub() f.btnCreateFile.PerformClick()))
        Assert.Equal("H7000050", CStr(f.DGV(1, 0).Value))
    End Sub

    <Fact>
    Public Sub MoneyBackRevivals_ListsTheLapsed107AndItsLateFeeAtNineAndAHalfPercent()
        AddPolicy("H7000052", Today.AddYears(-6), 20, Today.AddYears(-3), "107", 15000)
        Execute("update NewPolicyMaster set Mode='Yearly' where AgencyCode=?", Agency)
        Execute("update NewCustomarMaster set CusTitale='Mr.', CusAdd2='Camp', CusAdd3='Pune', CusPIN='411001' where CusCode='CHH7000052'")
        ' Four yearly premiums are due; a policy begun after 1986 takes the 9.5 % factors.
        Execute("delete from lateFeeTable")
        Execute("insert into lateFeeTable (mode, count, rate, Factor) values ('Y',4,9.5,4.6), ('Y',5,9.5,5.9), ('Y',4,7.5,4.4), ('Y',5,7.5,5.6)")
        Dim f As ShowMoneyBackRevivals = Shown(New ShowMoneyBackRevivals)
        Assert.Equal({"SB Revivals Cases=1"}, Answering(Sub() f.btnCreateFile.PerformClick()))
        Assert.Equal("H7000052", CStr(f.DGV(1, 0).Value))

        Assert.Empty(Answering(Sub() f.btnShowPMdata.PerformClick()))

        Assert.Equal("9000", f.txtlatefee.Text)
        Assert.Equal("69000", f.txtTotalDues.Text)

        ' A stored day and month below 10 are shown as read, not padded again.
        Execute("update NewPolicyMaster set DOC='05/09/2020' where PolicyNumber='H7000052'")
        Assert.Empty(Answering(Sub() f.btnShowPMdata.PerformClick()))
        Assert.Equal({"05", "09"}, {f.txtDOCdd.Text, f.txtDOCmm.Text})
    End Sub

    <Fact>
    Public Sub MoneyBackRevivals_ListsThePoliciesOfCustomersTheProgramMade()
        AddPolicy("H7000053", Today.AddYears(-6), 20, Today.AddYears(-2), "821", 20000)
        AddPolicy("H7000054", Today.AddYears(-6), 20, Today.AddYears(-2), "821", 20000)
        Execute("update NewPolicyMaster set Mode='Yearly' where AgencyCode=?", Agency)
        ' Client Master + Policy Master (olddata) store the address but no title; Online Policy Update
        ' stores only the codes and the name until Address is fetched.
        Execute("update NewCustomarMaster set CusAdd2='Camp', CusAdd3='Pune', CusPIN='411001' where CusCode='CHH7000053'")
        Execute("update NewCustomarMaster set CusAdd1=Null, CusMob=Null, CusDOB=Null where CusCode='CHH7000054'")
        Dim f As ShowMoneyBackRevivals = Shown(New ShowMoneyBackRevivals)

        Assert.Equal({"SB Revivals Cases=2"}, Answering(Sub() f.btnCreateFile.PerformClick()))

        Dim rows = Query("select MBRPolicyno, MBRNameTitle, MBRPincode, MBRPrmCount1, MBROSPrmAmt1, MBRSBDue1 from MoneyBackRevivalTable order by MBRPolicyno").Rows
        Assert.Equal({"H7000053", "", "411001", "3", "60000", "75000"}, rows(0).ItemArray.Select(Function(v) v.ToString))
        Assert.Equal({"H7000054", "", "", "3", "60000", "75000"}, rows(1).ItemArray.Select(Function(v) v.ToString))
    End Sub

    <Fact>
    Public Sub SurvivalBenefitDueList_ListsThe820PolicyWhoseFifthYearFallsThisMonth()
        AddAgency()
        AddPolicy("H7000060", Today.AddYears(-5), 20, Today.AddMonths(1), "820", 20000)
        AddPolicy("H7000061", Today.AddYears(-4), 20, Today.AddMonths(1), "820", 20000)
        Dim f As SBDue = Shown(New SBDue)
        f.GDComboAgencyCode.SelectedItem = Agency

        Assert.Empty(Answering(Sub() f.btnGenerateSB.PerformClick()))

        Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
        Assert.Single(rows)
        Assert.Contains(rows(0).Cells.Cast(Of DataGridViewCell)(), Function(c) CStr(c.Value) = "H7000060")
        Assert.Equal("1", f.txtPolicies.Text)

        ' The instalment is dated from DOC, so a policy with no maturity date is listed as well.
        AddPolicy("H7000062", Today.AddYears(-5), 20, Today.AddMonths(1), "820", 20000)
        Execute("update NewPolicyMaster set DOM='' where PolicyNumber='H7000062'")
        Assert.Empty(Answering(Sub() f.btnGenerateSB.PerformClick()))
        Assert.Equal("2", f.txtPolicies.Text)
    End Sub

    <Fact>
    Public Sub ClosedPolicies_ListsTheClosedAndThoseLapsedBeyondRevivalWithoutThreeYearsPremium()
        AddAgency()
        AddPolicy("H7000070", Today.AddYears(-12), 25, Today.AddYears(-11), "814", 25000)
        AddPolicy("H7000071", Today.AddYears(-3), 25, Today.AddYears(1), "814", 25000)
        AddPolicy("H7000072", Today.AddYears(-12), 25, Today.AddYears(-6), "814", 25000)
        AddPolicy("H7000073", Today.AddYears(-2), 25, Today.AddMonths(-1), "814", 25000)
        Execute("update NewPolicyMaster set StatusCode='1' where PolicyNumber='H7000071'")
        Dim f As ClosedPolicy = Shown(New ClosedPolicy)
        f.GDComboAgencyCode.SelectedItem = Agency

        Assert.Empty(Answering(Sub() f.Button1.PerformClick()))

        Assert.Equal({"H7000070", "H7000071"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("2", f.txtNoOfPolicies.Text)

        ' "Checked All" (reached with Tab and Space, behind the grid) leaves the policy numbers shown.
        f.CheckBox1.Checked = False
        f.CheckBox1.Checked = True
        Assert.Equal({"H7000070", "H7000071"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))

        ' With no policy of status 1 left, the closed ones are still listed.
        Execute("delete from NewPolicyMaster where PolicyNumber='H7000071'")
        Assert.Empty(Answering(Sub() f.Button1.PerformClick()))
        Assert.Equal({"H7000070"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("1", f.txtNoOfPolicies.Text)

        ' A policy of status 1 that is also lapsed beyond revival is listed and counted once.
        Execute("update NewPolicyMaster set StatusCode='1' where PolicyNumber='H7000070'")
        Assert.Empty(Answering(Sub() f.Button1.PerformClick()))
        Assert.Equal({"H7000070"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("1", f.txtNoOfPolicies.Text)
    End Sub

    ' ---- helpers ----

    Private Function RunReport(ByVal reportType As String) As ABC_New_Reports
        Dim report As New ABC_New_Reports
        report.ReportType = reportType
        Shown(report)
        report.GDComboAgencyCode.Text = Agency
        Dim messages As List(Of String) = Answering(Sub() report.Button3.PerformClick())
        Assert.Empty(messages)
        Return report
    End Function

    ''' <summary>A customer and a yearly policy of the test agency; DOM is DOC plus the term.</summary>
    Private Shared Sub AddPolicy(ByVal number As String, ByVal doc As Date, ByVal term As Integer, ByVal fup As Date, ByVal plan As String, ByVal premium As Integer)
        Execute("insert into NewCustomarMaster (PolCode, CusCode, CusName, CusAdd1, CusMob, CusDOB) values (?,?,?,?,?,?)",
            "PH" & number, "CH" & number, "Name " & number, "12 Main Road", "9876543210", "15/06/1980")
        Execute("insert into NewPolicyMaster (PolicyNumber, PolCode, CusCode, CusName, DOC, DOM, FUP, PlanCode, SumAssured, Term, PPT, Mode, Premium, PremiumTax, StatusCode, AgencyCode) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
            number, "PH" & number, "CH" & number, "Name " & number, D(doc), D(doc.AddYears(term)), D(fup), plan, 500000, term, term, "Yly", premium, premium, "3", Agency)
    End Sub

    Private Shared Sub AddAgency()
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencySerial) values (?,?,?)", Agency, "H7 Agent", 0)
    End Sub

    ''' <summary>
    ''' Runs action; types the file path into the save dialog it opens (Mono's dialog: its file-name box
    ''' and Save button) and answers the message boxes, whose texts it returns.
    ''' </summary>
    Private Shared Function SavingTo(ByVal path As String, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    If box.GetType().Name = "DialogForm" Then
                        Dim all As New List(Of Control)
                        Dim walk As Action(Of Control) = Sub(c)
                                                            all.Add(c)
                                                            For Each child As Control In c.Controls : walk(child) : Next
                                                        End Sub
                        walk(box)
                        all.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                        all.OfType(Of Button)().Single(Function(b) b.Text = "Save").PerformClick()
                    Else
                        texts.Add(MessageBoxGuardAttribute.TextOf(box))
                        box.Close()
                    End If
                Next
            End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Prints the intimation shown (Print) where the save dialog points; the PDF's text, spaces folded.</summary>
    Private Shared Function Printed(ByVal form As Intemation) As String
        Dim pdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "H7Intimation.pdf")
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        Assert.Equal({"File Has Been Successfully Saved..."}, SavingTo(pdf, Sub() form.Button1.PerformClick()))
        Dim text As String = PdfText(pdf)
        IO.File.Delete(pdf)
        Return System.Text.RegularExpressions.Regex.Replace(text, "\s+", " ")
    End Function

    Private Shared Sub Clean()
        Execute("delete from AgencyMaster where AgencyCode=?", Agency)
        Execute("delete from NewCustomarMaster where CusCode in (select CusCode from NewPolicyMaster where AgencyCode=?)", Agency)
        Execute("delete from NewPolicyMaster where AgencyCode=?", Agency)
    End Sub

    Private Shared Function D(ByVal value As Date) As String
        Return value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    Private Function Shown(Of T As Form)(ByVal f As T) As T
        forms.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

End Class
