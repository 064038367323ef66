Imports System.Globalization
Imports Perfect_Agent_Plus

''' <summary>
''' Issue 11: the personal reports (ABC_New_Reports), the reminder intimations (Intemation) and the
''' EMI calculator, each driven through its own handlers on the PerfectNDB.mdb laid beside the
''' program. Rows a test adds are removed again.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class ReportsTests
    Implements IDisposable

    Private Const Agency As String = "H7-RPT"
    Private ReadOnly savedCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly forms As New List(Of Form)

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
    Public Sub EmiCalculator_GivesTheInstalmentAndTheScheduleRepaysTheLoan()
        Dim calc As frmCalEMI = Shown(New frmCalEMI)
        calc.txtLoanAmt.Text = "100000"
        calc.txtiRate.Text = "12"
        calc.txtRterm.Text = "1"
        calc.comboMode.SelectedItem = "Monthly"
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

    Private Shared Sub Clean()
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
