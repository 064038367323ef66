Imports System.Globalization
Imports Perfect_Agent_Plus

''' <summary>
''' Issue 11, calculators: the premium calculator opened from the policy master, the late fee on a
''' stored policy, the dating-back interest and the fixed-duration pension, each through its own
''' handlers. Rows, globals and default form instances the tests touch are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class ReportsCalculatorsTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"TPrates", "NewPolicyMaster"}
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
    End Sub

    <Fact>
    Public Sub BackDating_ChargesLoanRateInterestWithinTheFinancialYearOnly()
        Dim f As BackDateOld = Shown(New BackDateOld)
        f.BackToday.Value = New Date(2026, 12, 15)
        Invoke(f, "BackToday_Leave", f.BackToday, EventArgs.Empty)
        Assert.Equal("01/04/2026", f.BackStart.Text)
        f.ComboPlan.Text = "814"
        f.Combomode.Text = "Yearly"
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

    ' ---- helpers ----

    Private Function Shown(Of T As Form)(ByVal f As T) As T
        forms.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

End Class
