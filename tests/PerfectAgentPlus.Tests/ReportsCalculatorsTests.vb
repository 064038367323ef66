Imports System.Globalization
Imports Perfect_Agent_Plus

''' <summary>
''' The calculators: the premium calculator opened from the policy master, the late fee on a
''' stored policy, the dating-back interest and the fixed-duration pension, each through its own
''' handlers; the premium calculator on the program's own rates, the EMI interest and the
''' plan comparison; the SV/maturity calculator on NewPolicyMaster's policies. Rows, globals and
''' default form instances the tests touch are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class ReportsCalculatorsTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"TPrates", "NewPolicyMaster", "bonusrates02", "bonusrates06", "svtable", "PWBrates102and109"}
    Private ReadOnly saved As New Dictionary(Of String, DataTable)
    Private ReadOnly savedCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly forms As New List(Of Form)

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
            If Not f.IsDisposed Then f.Close()
        Next
        With Perfect_Agent_Plus.My.MyProject.Forms
            If .PremiumCalculation IsNot Nothing AndAlso Not .PremiumCalculation.IsDisposed Then .PremiumCalculation.Close()
            .PremiumCalculation = Nothing
            .POLICY_MASTER = Nothing
            .Mainpr = Nothing
        End With
        For Each t As String In Tables
            Restore(t, saved(t))
        Next
        Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    <Fact>
    Public Sub PremiumCalculator_FromThePolicyMaster_Plan149TakesModeSizeAndSlidingRebates()
        ' The tabular rate a user's rate table holds for plan 149, age 30, term and premium term 20.
        Execute("insert into TPrates (Age, PlanNo, PremTerm, Rate, Term) values (30, 149, 20, 48.5, 20)")
        Dim master As POLICY_MASTER = Perfect_Agent_Plus.My.MyProject.Forms.POLICY_MASTER
        Shown(master)
        master.txtDOBdd.Text = "15"
        master.txtDOBmm.Text = master.txtDOCmm.Text
        master.txtDOByyyy.Text = CStr(Val(master.txtDOCyyyy.Text) - 30)
        master.txtPlanCode.Text = "149"
        master.ComboMode.Text = "Yearly"
        master.txtSA.Text = "600000"
        master.txtPolTerm.Text = "20"
        master.txtPrmTerm.Text = "20"

        master.btnCalPrm.PerformClick()
        Application.DoEvents()
        Dim calc As PremiumCalculation = Perfect_Agent_Plus.My.MyProject.Forms.PremiumCalculation
        Assert.True(calc.Visible)
        Assert.Equal("149", calc.pmPLANCODE.Text)
        Assert.Empty(Answering(Sub() calc.btncAL.PerformClick()))

        ' 48.5 less 3 % for yearly mode, less 1.5 for a sum assured of 5 to 10 lakh = 45.545 a thousand on
        ' the first 5 lakh; the rest at 1.15 less (terms 20 to 24).
        Assert.Equal("30", calc.EntryAge.Text)
        Assert.Equal(CStr(Math.Round(500000 * 45.545 / 1000 + 100000 * (45.545 - 1.15) / 1000, 0)), calc.txtBasicSAModalPremium.Text)

        ' Born 20 July, commencing 5 January: 29 years 5 months 15 days is entry age 29, not 30.
        calc.pmdobdd.Text = "20" : calc.pmdobmm.Text = "07" : calc.pmdobyyyy.Text = "1995"
        calc.pmdocdd.Text = "05" : calc.pmdocmm.Text = "01" : calc.pmdocyyyy.Text = "2025"
        Answering(Sub() calc.btncAL.PerformClick())
        Assert.Equal("29", calc.EntryAge.Text)
    End Sub

    <Fact>
    Public Sub PremiumCalculator_FromCalculators_TakesTheProgramsRateWhereTheTableHasNone()
        Execute("delete from TPrates")
        Dim calc As PremiumCalculation = Shown(Perfect_Agent_Plus.My.MyProject.Forms.PremiumCalculation)
        calc.pmPLANCODE.Text = "075"
        calc.pmMODE.Text = "Yearly"
        calc.PMSumAssured.Text = "200000"
        calc.pmpolicyterm.Text = "20"
        calc.pmpremiumterm.Text = "20"
        calc.pmdobdd.Text = "10" : calc.pmdobmm.Text = "03" : calc.pmdobyyyy.Text = "1995"
        calc.pmdocdd.Text = "10" : calc.pmdocmm.Text = "01" : calc.pmdocyyyy.Text = "2025"

        Assert.Empty(Answering(Sub() calc.btncAL.PerformClick()))

        ' Plan 75, age 30, term 20: the program's rate 66.8 a thousand, less 3 % for yearly mode and 2 for
        ' a sum assured over 1 lakh = 62.796; 200 thousands give 12559.2.
        Assert.Equal(66.8, TPrates.TPRateTables.TPratesNew("75", "20", "20", "30"))
        Assert.Equal("30", calc.EntryAge.Text)
        Assert.Equal("12559", calc.txtBasicSAModalPremium.Text)

        ' Plan 14 has no rate rows, in the table or in the program: it is not priced at plan 75's rate.
        calc.pmPLANCODE.Text = "014"
        Assert.Equal({"Please enter only valid values"}, Answering(Sub() calc.btncAL.PerformClick()))

        ' Plan 41 prices the sum assured it rounds down to 120000: rate 50 less 1.5 % for yearly mode and 1
        ' = 48.25 a thousand gives 5790; the waiver rate 4 less 1.5 % gives 5790 * 3.94 / 100 = 228.
        Execute("insert into TPrates (Age, PlanNo, PremTerm, Rate, Term) values (5, 41, 16, 50, 16)")
        Execute("insert into PWBrates102and109 (duration, age2631) values (16, '4')")
        calc.pmPLANCODE.Text = "041" : calc.PMSumAssured.Text = "123456" : calc.txtPropAge.Text = "30"
        calc.pmpolicyterm.Text = "16" : calc.pmpremiumterm.Text = "16" : calc.pmdobyyyy.Text = "2019"
        Assert.Equal({"Sum Assured made multiple of 5000."}, Answering(Sub() calc.btncAL.PerformClick()))
        Assert.Equal("5790", calc.txtBasicSAModalPremium.Text)
        Assert.Equal("228", calc.txtPWBprm.Text)
    End Sub

    <Fact>
    Public Sub EmiInterest_Quarterly_FindsTheYearlyRateOfFourInstalments()
        Dim f As frmCalIntInEMI = Shown(New frmCalIntInEMI)
        f.txtLoanAmt.Text = "100000"
        f.txtRterm.Text = "5"
        ' 20 quarterly instalments at 12 % a year: 100000 * 0.03 / (1 - 1.03 ^ -20) = 6721.57.
        f.txtEMI.Text = "6721.57"
        f.comboMode.SelectedItem = "Quarterly"

        f.cmdCalculate.PerformClick()

        Assert.Equal("12 %", f.txtiRate.Text)
    End Sub

    <Fact>
    Public Sub PlanComparison_SumAssuredWise_ListsTheOfferedPlansWithTheirFirstYearPremiums()
        Dim f As Comparision = Shown(New Comparision)
        f.txtAge.Text = "30"
        f.txtTerm.Text = "20"
        f.txtPre.Text = "200000"

        f.Button1.PerformClick()

        Dim plans As List(Of String) = f.DataGridView2.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
        Assert.Equal({"914", "915", "917", "920"}, plans)
        ' 914: rate 51.65 a thousand less 2 % for yearly mode and 2 for 2 lakh = 48.617; 200 thousands give
        ' 9723, and 4.5 % first-year tax 10161.
        Assert.Equal(51.65, CTPrate.CTPRateTables.TPratesNew("914", "20", "20", "30"))
        Assert.Equal(10161.0, CDbl(f.DataGridView2(3, 0).Value))
    End Sub

    <Fact>
    Public Sub PlanComparison_PremiumWise_PricesTheTermPlan922InLakhsOfCover()
        Dim f As Comparision = Shown(New Comparision)
        f.txtAge.Text = "30"
        f.txtTerm.Text = "20"
        f.txtPre.Text = "10000"
        f.RedPre.Checked = True

        f.Button1.PerformClick()

        Dim row As DataGridViewRow = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "922")
        Assert.True(CDbl(row.Cells(3).Value) > 0)
        Assert.Equal(0.0, CDbl(row.Cells(4).Value) Mod 100000)
    End Sub

    <Fact>
    Public Sub LateFee_OnAStoredPolicy_CountsDuePremiumsWithSixMonthlyCompoundedInterest()
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, PlanCode, Term, PPT, DOC, FUP, SumAssured, Mode, Premium, AgencyCode) values (?,?,?,?,?,?,?,?,?,?,?)",
                "R2LFC001", "R2 HOLDER", "814", 20, 20, "15/06/2010", "15/06/2024", 200000, "Yearly", 10000, "R2AG")
        Dim f As LFC = Shown(New LFC)
        Invoke(f, "Button2_Click", f.Button2, EventArgs.Empty)
        Dim row As Integer = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "R2LFC001").Index
        f.DataGridView1.CurrentCell = f.DataGridView1(0, row)
        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, row))
        Assert.Equal("R2 HOLDER", f.txtName.Text)
        Assert.Equal("9.5", f.txtIntRate.Text)
        f.ThisdayDD.Text = "15" : f.ThisdayMM.Text = "6" : f.ThisdayYYYY.Text = "2025"

        f.Button1.PerformClick()

        ' Two premiums (June 2024 and June 2025); the first carries 12 months of 9.5 % interest,
        ' compounded six-monthly: 10000 * 1.0475 * 1.0475 = 10972.56.
        Assert.Equal("2", f.txtPremiumCount.Text)
        Assert.Equal("20000", f.txtosPremiumAmount.Text)
        Assert.Equal("973", f.txtLateFee.Text)
        Assert.Equal("20973", f.txtTotalDues.Text)

        ' Monthly from 31 January: on 29 March only the January and February premiums are due.
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, PlanCode, Term, PPT, DOC, FUP, SumAssured, Mode, Premium, AgencyCode) values (?,?,?,?,?,?,?,?,?,?,?)",
                "R2LFC002", "R2 MONTHLY", "814", 20, 20, "31/01/2015", "31/01/2025", 200000, "Monthly", 1000, "R2AG")
        Invoke(f, "Button2_Click", f.Button2, EventArgs.Empty)
        row = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "R2LFC002").Index
        f.DataGridView1.CurrentCell = f.DataGridView1(0, row)
        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, row))
        f.ThisdayDD.Text = "29" : f.ThisdayMM.Text = "3" : f.ThisdayYYYY.Text = "2025"
        f.Button1.PerformClick()
        Assert.Equal("2", f.txtPremiumCount.Text)
    End Sub

    <Fact>
    Public Sub BackDating_ChargesLoanRateInterestWithinTheFinancialYearOnly()
        Dim f As BackDateOld = Shown(New BackDateOld)
        f.BackToday.Value = New Date(2026, 12, 15)
        Invoke(f, "BackToday_Leave", f.BackToday, EventArgs.Empty)
        Assert.Equal("01/04/2026", f.BackStart.Text)
        ' Opened from the Calculators list, the user picks the plan and the mode.
        Assert.True(f.ComboPlan.Enabled And f.Combomode.Enabled)
        f.ComboPlan.SelectedItem = "814"
        f.Combomode.SelectedItem = "Yearly"
        f.txtPremium.Text = "24000"

        f.BackDOC.Value = New Date(2026, 3, 15)
        Assert.Equal({"Dating Back Allowed Financial Year Only."}, Answering(Sub() f.btnCal.PerformClick()))

        ' Back to 15 May: plan 814 from a May start counts from August, so 4 months at 9.5 %.
        f.BackDOC.Value = New Date(2026, 5, 15)
        Assert.Empty(Answering(Sub() f.btnCal.PerformClick()))
        Assert.Equal(CStr(24000 * 9.5 * 4 / 1200), f.txtDBIamount.Text)
        Assert.Equal("24760", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub FixDurationPension_GivesTheCorpusForTheInflatedPensionAndItsInstalments()
        Dim f As frmFixDurationPension = Shown(New frmFixDurationPension)
        f.txtMlyPenReqd.Text = "10000"
        f.txtPensionDuration.Text = "20"
        f.txtAfterYears.Text = "10"

        f.cmdReCal.PerformClick()

        ' 10000 grown 10 years at 3.5 %, then paid monthly for 20 years out of a corpus earning 7.5 %.
        Dim monthly As Double = Math.Round(10000 * 1.035 ^ 10, 0)
        Assert.Equal(CStr(monthly), f.txtMlyAmtAfterInflation.Text)
        Dim corpus As Double = Int(Enumerable.Range(1, 240).Sum(Function(i) monthly / (1 + 0.075 / 12) ^ i))
        Assert.Equal(CStr(corpus), f.txtCorpusReqd.Text)
        ' Ten yearly deposits at 9 %, each growing to the end, make the corpus; or one deposit now.
        Dim yearly As Double = Val(f.txtAnnualInstalment.Text)
        Assert.InRange(Enumerable.Range(1, 10).Sum(Function(i) yearly * 1.09 ^ i), corpus * 0.99999, corpus * 1.00001)
        Assert.Equal(CStr(Math.Round(corpus / 1.09 ^ 10, 2)), f.txtSinglePayment.Text)
        Dim mly As Double = Val(f.txtMlyInstalment.Text)
        Assert.InRange(Enumerable.Range(1, 120).Sum(Function(i) mly * (1 + 0.09 / 12) ^ i), corpus * 0.9998, corpus * 1.0002)
    End Sub

    <Fact>
    Public Sub SvMaturityCalculator_CalculateSingle_WorksOutAPickedPlan14PolicyOnTheBonusAndSurrenderRows()
        AddPolicies()
        Dim f As LSMCalculator = Shown(New LSMCalculator)
        f.ComboPolMasterPresent.SelectedItem = "Show All Policies."
        f.ComboPolicy.SelectedItem = "I29A01"
        Assert.Equal({"014", "20", Today.ToString("MM/yyyy")}, {f.txtPlan.Text, f.txtPolTerm.Text, f.txtFUP.Text})

        f.btnCalculateSelect.PerformClick()

        ' In force (Online Policy Update's 3, the calculation's 21); 10 of 20 yearly premiums paid and the
        ' DOC year's bonus row 400 a thousand: vested bonus 40000; paid-up value 10/20 * 100000 + 40000 = 90000;
        ' S.V. at the surrender row's 40 % 36000, loan 90 % of it (32400) down to a multiple of 250; maturity
        ' 100000 + 40000 + 10 years more at plan 14's current 42 a thousand (42000). ShowData reads the
        ' row back from NewPolicyMaster's New... columns.
        Assert.Equal({40000.0, 90000, 36000, 32250, 182000}, Values(f, "I29A01"))
        Assert.Equal("21", f.D1(12, 0).Value)

        ' Lapsed (2, here 41), 5 of 20 paid, and no bonus row for its DOC year: no bonus carried over from
        ' the policy before; long unpaid, its maturity is its paid-up value 5/20 * 100000.
        f.ComboPolicy.SelectedItem = "I29A02"
        f.btnCalculateSelect.PerformClick()
        Assert.Equal({0.0, 25000, 0, 0, 25000}, Values(f, "I29A02"))

        ' Plan 174, lapsed after 5 of 20 yearly premiums of 5000, 10 years from its DOC: its value is the
        ' premiums paid (25000) less the 20 % of the cover paid back by its tenth year (20000); its S.V. that
        ' at the surrender row's 40 %, the loan 90 % of it down to a multiple of 250.
        Execute("insert into NewPolicyMaster (PolicyNumber, StatusCode, PlanCode, Mode, SumAssured, Term, PPT, DOC, FUP, DOB, Premium, PolCode, AccTerm) values ('I29A05','2','174','Yearly',100000,20,20,?,?,'10/05/1980',5000,'PCI29A05',20)",
                Today.AddYears(-10).ToString("01/MM/yyyy"), Today.AddYears(-5).ToString("01/MM/yyyy"))
        f.ComboPolicy.Text = "I29A05"
        f.btnCalculateSelect.PerformClick()
        Assert.Equal({2000.0, 1750, 5000}, Values(f, "I29A05").Skip(2))

        ' Lapsed with its FUP in 2011, before the 2012 bonus change, and no bonus row for that year: no
        ' crash, 3 of 25 paid on 100000 stand paid up (12000).
        Execute("insert into NewPolicyMaster (PolicyNumber, StatusCode, PlanCode, Mode, SumAssured, Term, PPT, DOC, FUP, DOB, Premium, PolCode, AccTerm) values ('I29A06','2','014','Yearly',100000,25,25,'01/06/2008','01/06/2011','10/05/1980',5000,'PCI29A06',25)")
        f.ComboPolicy.Text = "I29A06"
        f.btnCalculateSelect.PerformClick()
        Assert.Equal({0.0, 12000, 0, 0, 12000}, Values(f, "I29A06"))

        ' Plan 154, 2 of 20 yearly premiums paid, worked out after I29A01's vested bonus of 40000: none of
        ' that in its maturity, only 40 % of 100000, 120 a thousand and 18 years at 65 a thousand (169000).
        Execute("insert into NewPolicyMaster (PolicyNumber, StatusCode, PlanCode, Mode, SumAssured, Term, PPT, DOC, FUP, DOB, Premium, PolCode, AccTerm) values (?,'3','154','Yearly',100000,20,20,?,?,'10/05/1980',5000,'PCI29A07',20)",
                "I29A07", Today.AddYears(-2).ToString("01/MM/yyyy"), Today.ToString("01/MM/yyyy"))
        f.ComboPolicy.SelectedItem = "I29A01"
        f.btnCalculateSelect.PerformClick()
        f.ComboPolicy.Text = "I29A07"
        f.btnCalculateSelect.PerformClick()
        Assert.Equal({0.0, 0, 0, 0, 169000}, Values(f, "I29A07"))
    End Sub

    <Fact>
    Public Sub SvMaturityCalculator_CalculateAll_ListsTheProgramsPoliciesAndGivesEachItsSingleValues()
        AddPolicies()
        Dim f As LSMCalculator = Shown(New LSMCalculator)
        f.txtSelectedPlan.Text = "48"
        f.ComboPolMasterPresent.SelectedItem = "Show All Policies."
        Assert.Equal({"I29A04"}, f.ComboPolicy.Items.Cast(Of Object)().Select(Function(p) CStr(p)))
        f.txtSelectedPlan.Text = ""
        Invoke(f, "ComboPolMasterPresent_SelectedIndexChanged", f.ComboPolMasterPresent, EventArgs.Empty)
        Dim policies() As String = {"I29A01", "I29A02", "I29A03", "I29A04"}
        Assert.Equal(policies, f.ComboPolicy.Items.Cast(Of Object)().Select(Function(p) CStr(p)))

        Assert.Equal({"Calculation Completed"}, Answering(Sub() f.btnCalculateALL.PerformClick()))

        Dim rows As List(Of String) = GridRows(f)
        Assert.Equal(policies, rows.Select(Function(r) r.Split("|"c)(0)))
        ' Reduced paid-up (13, here 31): 8 of 25 paid on 200000, no bonus row for its year.
        Assert.Equal({0.0, 64000, 0, 0, 64000}, Values(f, "I29A03"))
        ' Single premium (14, here 33) of plan 48: the sum assured stands paid up; maturity 100000 and the
        ' 4 years from the next anniversary to the term at plan 88's 40 a thousand (16000).
        Assert.Equal({0.0, 100000, 0, 0, 116000}, Values(f, "I29A04"))
        For Each row As String In rows
            f.ComboPolicy.Text = row.Split("|"c)(0)
            f.btnCalculateSelect.PerformClick()
            Assert.Equal(row, GridRows(f).Single())
        Next
    End Sub

    <Fact>
    Public Sub PolicyValues_Plan174InForce_SurrenderIsPremiumsPaidLessMoneyBackAtTheSurrenderRate()
        Execute("insert into svtable (term, duration, svvalue) values (16, 5, 30)")
        ' In force, 5 of 16 yearly premiums of 8000 paid, 5 years from its DOC: 40000 paid less the 15 %
        ' of 100000 paid back (15000) is 25000; at the row's 30 % the S.V. is 7500, the loan 90 % of it.
        LSMclass.CalCulateSLV("174", 16, 16, 100000, 8000, "Yearly", "21", Today.AddYears(-5).ToString("01/MM/yyyy"),
                              Today.ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal({7500.0, 6750}, {LSMclass.SV, LSMclass.LV})

        ' Plan 113, in force (21), reaches its own routine: 5 of 20 yearly paid on 100000 is 25000 and 5 years
        ' at 80 a thousand 40000, at the row's 40 % 26000, less 100 for an age today over 22: an S.V. of
        ' 25900, no loan; maturity 20 years at 80 a thousand.
        Execute("insert into svtable (term, duration, svvalue) values (20, 5, 40)")
        LSMclass.CalCulateSLV("113", 20, 20, 100000, 5000, "Yearly", "21", Today.AddYears(-5).ToString("01/MM/yyyy"),
                              Today.ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal({25900.0, 0, 160000}, {LSMclass.SV, LSMclass.LV, LSMclass.MV})

        ' Plan 133 next, with no bonus row for its year: none of plan 113's bonus of 40000 in it; 5 of 20 paid
        ' on 100000 is 25000, at 40 % an S.V. of 10000; maturity 100000 and 15 years more at the program's
        ' rate (67500).
        LSMclass.CalCulateSLV("133", 20, 20, 100000, 5000, "Yearly", "21", Today.AddYears(-5).ToString("01/MM/yyyy"),
                              Today.ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal({10000.0, 9000, 167500}, {LSMclass.SV, LSMclass.LV, LSMclass.MV})

        ' Plan 149 started 6 years ago with a bonus row of 400 a thousand (40000 in its maturity, and 14 years at
        ' 44 a thousand), then one started 5 years ago with no row: none of that 40000 in it; 25000 paid up, at
        ' 40 % an S.V. of 10000; maturity 100000 and 15 years at 44 a thousand (66000).
        Execute("insert into bonusrates06 (Bonusamount, commmonth, Commyear, pptfrom, pptto) values (400, ?, ?, 16, 25)",
                If(Today.Month >= 4, "A", "J"), Today.Year - 6)
        LSMclass.CalCulateSLV("149", 20, 20, 100000, 5000, "Yearly", "21", Today.AddYears(-6).ToString("01/MM/yyyy"),
                              Today.ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal(201600.0, LSMclass.MV)
        LSMclass.CalCulateSLV("149", 20, 20, 100000, 5000, "Yearly", "21", Today.AddYears(-5).ToString("01/MM/yyyy"),
                              Today.ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal({10000.0, 9000, 166000}, {LSMclass.SV, LSMclass.LV, LSMclass.MV})

        ' Plan 48, single premium (33), 5 years into a term of 10, no bonus row: its maturity counts the sum
        ' assured once, 100000 and the 4 years from the next anniversary at plan 88's 40 a thousand (16000).
        LSMclass.CalCulateSLV("048", 10, 1, 100000, 50000, "Single", "33", Today.AddYears(-5).ToString("01/MM/yyyy"),
                              Today.AddYears(-5).ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal(116000.0, LSMclass.MV)

        ' Plan 154 in force alike: 5 years at 65 a thousand is 32500, at 40 % an S.V. of 13000, the loan 90 %
        ' of it down to a multiple of 250; maturity 40 % of 100000, 120 a thousand, 32500 and 15 years more.
        LSMclass.CalCulateSLV("154", 20, 20, 100000, 5000, "Yearly", "21", Today.AddYears(-5).ToString("01/MM/yyyy"),
                              Today.ToString("01/MM/yyyy"), "10/05/1980")
        Assert.Equal({13000.0, 11500, 182000}, {LSMclass.SV, LSMclass.LV, LSMclass.MV})
    End Sub

    <Fact>
    Public Sub DiscontinuedPlans_Plan93PremiumGiven_FindsTheFirstSumAssuredWhoseMonthlyPremiumReachesIt()
        ' Age 30, term 20 at 50 a thousand; monthly adds 5 % and a sum assured over 1 lakh takes 2 off: 50.5 a
        ' thousand a year, paid in twelfths. On the 5000 steps 530000 costs 2230 a month and 535000 costs 2251.
        Execute("insert into TPrates (Age, PlanNo, PremTerm, Rate, Term) values (30, 93, 20, 50, 20)")
        Dim f As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
        f.Show()
        f.txtPlanCode.Text = "93"
        For Each pick In {Tuple.Create(f.ComboPolTerm, "20"), Tuple.Create(f.ComboPPT, "20"), Tuple.Create(f.ComboMode, "Monthly")}
            If Not pick.Item1.Items.Contains(pick.Item2) Then pick.Item1.Items.Add(pick.Item2)
            pick.Item1.SelectedItem = pick.Item2
        Next
        f.txtNBD.Text = "30"
        f.RadioPrm.Checked = True
        f.txtPrm.Text = "2250"

        f.btnCalculate.PerformClick()

        Assert.Equal({"535000", "2251"}, {f.txtSA.Text, f.txtPrm.Text})
    End Sub

    <Fact>
    Public Sub DiscontinuedPlans_Plan818MaturityGiven_CountsTheFinalAdditionalBonusOfEachSumAssured()
        ' Term 20, bonus 40 a thousand, no FAB rate typed: a maturity of 1.85 times the sum assured, and the
        ' program's FAB of 70 a thousand from 2 lakh on. 210000 reaches 400000 (403200); without it 220000 would.
        Dim f As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
        f.Show()
        f.txtPlanCode.Text = "818"
        f.txtNBD.Text = "40"
        For Each pick In {Tuple.Create(f.ComboPolTerm, "20"), Tuple.Create(f.ComboPPT, "20"), Tuple.Create(f.ComboMode, "Yearly")}
            If Not pick.Item1.Items.Contains(pick.Item2) Then pick.Item1.Items.Add(pick.Item2)
            pick.Item1.SelectedItem = pick.Item2
        Next
        f.txtBonusRate.Text = "40"
        f.txtFABrate.Text = ""
        f.RadioMat.Checked = True
        f.txtMatAmt.Text = "400000"

        f.btnCalculate.PerformClick()

        Assert.Equal({"210000", "70", "403200"}, {f.txtSA.Text, f.txtFABrate.Text, f.txtMatAmt.Text})

        ' Plan 814 alike through Calculate, which used to search with the 9xx plans' routine and never
        ' return: 1.87 times the sum assured, 215000 gives 402050.
        f.txtPlanCode.Text = "814"
        f.txtBonusRate.Text = "40"
        f.txtFABrate.Text = ""
        f.txtMatAmt.Text = "400000"
        f.btnCalculate.PerformClick()
        Assert.Equal({"215000", "70", "402050"}, {f.txtSA.Text, f.txtFABrate.Text, f.txtMatAmt.Text})

        ' Plan 815 alike, through its own search: the program has no bonus for it.
        f.txtPlanCode.Text = "815"
        f.txtMatAmt.Text = "400000"
        f.btnCalculate.PerformClick()
        Assert.Equal({"400000", "0", "400000"}, {f.txtSA.Text, f.txtBonusRate.Text, f.txtMatAmt.Text})
    End Sub

    <Fact>
    Public Sub PresentValue_AtAZeroDiscountRate_IsTheUndiscountedSum()
        Dim f As frmFinPlanSheet8 = Shown(New frmFinPlanSheet8)
        f.txtInstalment.Text = "1000"
        f.comboMode.SelectedItem = "Yearly"
        f.txtYYYY.Text = "2"
        f.txtMM.Text = "0"
        f.txtDiscountRate.Text = "0"
        f.cmdCalculate.PerformClick()
        Assert.Equal("2000", f.txtPV.Text)
    End Sub

    <Fact>
    Public Sub FundValue_UnitsTypedWithAThousandsSeparator_AreMultipliedWhole()
        Dim f As NAV2 = Shown(New NAV2)
        f.txtNAV.Text = "12.5"
        f.txtUnitsCount.Text = "1,500"
        f.btnCalculate.PerformClick()
        Assert.Equal(18750.0, CDbl(f.txtFundValue.Text))
    End Sub

    ' ---- helpers ----

    ''' <summary>
    ''' Puts in NewPolicyMaster (its DOB as dd/mm/yyyy) an in-force, a lapsed and a reduced paid-up plan-14
    ''' policy and a single-premium plan-48 one, on the first of this month; a bonus row for the first's DOC
    ''' year and a surrender row for its term and duration.
    ''' </summary>
    Private Shared Sub AddPolicies()
        Execute("delete from NewPolicyMaster")
        ' Number, Online Policy Update's status, plan, mode, sum assured, term, premium term, years since DOC
        ' and since FUP.
        For Each p As Object() In {New Object() {"I29A01", "3", "014", "Yearly", 100000, 20, 20, 10, 0},
                                   New Object() {"I29A02", "2", "014", "Yearly", 100000, 20, 20, 12, 7},
                                   New Object() {"I29A03", "13", "014", "Yearly", 200000, 25, 25, 15, 7},
                                   New Object() {"I29A04", "14", "048", "Single", 100000, 10, 1, 5, 5}}
            Execute("insert into NewPolicyMaster (PolicyNumber, StatusCode, PlanCode, Mode, SumAssured, Term, PPT, DOC, FUP, DOB, Premium, PolCode, AccTerm) values (?,?,?,?,?,?,?,?,?,?,?,?,?)",
                    p(0), p(1), p(2), p(3), p(4), p(5), p(6), Today.AddYears(-p(7)).ToString("01/MM/yyyy"), Today.AddYears(-p(8)).ToString("01/MM/yyyy"), "10/05/1980", 5000, "PC" & p(0), p(5))
        Next
        Execute("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, ?, ?, 16, 25, 50000, 500000)",
                If(Today.Month >= 4, "A", "J"), Today.Year - 10)
        Execute("insert into svtable (term, duration, svvalue) values (20, 10, 40)")
    End Sub

    ''' <summary>The vested bonus, paid-up, surrender, loan and maturity values of a policy's grid row.</summary>
    Private Shared Function Values(ByVal f As LSMCalculator, ByVal policy As String) As Double()
        Dim row As DataGridViewRow = f.D1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = policy)
        Return Enumerable.Range(6, 5).Select(Function(i) CDbl(row.Cells(i).Value)).ToArray()
    End Function

    ''' <summary>The filled grid rows, their cells from the policy number on joined by "|".</summary>
    Private Shared Function GridRows(ByVal f As LSMCalculator) As List(Of String)
        Return f.D1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells(1).Value IsNot Nothing) _
            .Select(Function(r) String.Join("|", Enumerable.Range(1, 13).Select(Function(i) CStr(r.Cells(i).Value)))).ToList()
    End Function

    Private Function Shown(Of T As Form)(ByVal f As T) As T
        forms.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

End Class
