Imports System.Reflection
Imports Perfect_Agent_Plus

''' <summary>
''' The current-plan calculators: a designer-plan job run through its form's own code, and the
''' rules of the look-ups and cash-flow generators the calculator forms share (AllCal, ABC_189_New).
''' </summary>
Public Class CalculatorTests

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>A control of a form (the designer's Friend WithEvents property).</summary>
    Private Shared Function Ctl(ByVal f As Form, ByVal name As String) As Object
        Return f.GetType().GetProperty(name, Members).GetValue(f, Nothing)
    End Function

    ''' <summary>Runs an event handler of a form, as the control's event would.</summary>
    Private Shared Sub Raise(ByVal f As Form, ByVal handler As String)
        f.GetType().GetMethod(handler, Members).Invoke(f, New Object() {f, EventArgs.Empty})
    End Sub

    ''' <summary>A grid with the ten columns the GSF_* generators write.</summary>
    Private Shared Function CashFlowGrid(ByVal columns As Integer) As DataGridView
        Dim dg As New DataGridView()
        dg.AllowUserToAddRows = False
        For c As Integer = 0 To columns - 1
            dg.Columns.Add("C" & c, "C" & c)
        Next
        Return dg
    End Function

    Private Shared Sub Sql(ByVal statement As String, ByVal ParamArray values() As Object)
        Dim asm As Assembly = GetType(Common).Assembly
        Dim cn As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbConnection"), Common.strConnAgent)
        cn.Open()
        Try
            Dim cmd As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), statement, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Retirement814_ShowPresentation_BuysOnePolicyPerMaturityAgeAndWritesThePdf()
        PdfFontResolver.Register()
        Dim pdf As String = IO.Path.Combine(Application.StartupPath, "ECircular", "PN814.pdf")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(pdf))
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        Sql("delete from AgencyMaster where AgencyCode='H5-814'")
        Sql("insert into AgencyMaster (AgencyCode, AgencyName, AgencyCity, AgencyMobileNumber) values (?,?,?,?)", "H5-814", "Ram Agent", "Pune", "98")
        Try
            Using f As New Pen814()
                Raise(f, "Pen814_Load")
                Ctl(f, "GDComboAgencyCode").Text = "H5-814"
                Ctl(f, "txtName").Text = "SITA"
                Ctl(f, "txtYlyPrmBudget").Text = "100000"
                Ctl(f, "txtAge").Text = "30"
                Raise(f, "txtAge_Leave")
                ' Plan 814 terms 12 to 35 that mature by 75: maturity ages 42 to 65.
                Dim fromAge As ComboBox = Ctl(f, "txtFromAge")
                Dim toAge As ComboBox = Ctl(f, "txtToAge")
                Assert.Equal("42", fromAge.Text)
                Assert.Equal("65", toAge.Text)
                toAge.Text = "45"

                Raise(f, "Button2_Click")

                ' One policy for each maturity age 42 to 45, then the total row.
                Dim policies As DataGridView = Ctl(f, "DataGridView3")
                Assert.Equal(5, policies.Rows.Count)
                Assert.Equal("12", policies.Rows(0).Cells(1).Value.ToString())
                Assert.Equal("15", policies.Rows(3).Cells(1).Value.ToString())
                ' The yearly summary runs from age 30 to the last maturity row, one row an age.
                Dim summary As DataGridView = Ctl(f, "DataGridView2")
                Assert.Equal("30", summary.Rows(0).Cells(1).Value.ToString())
                Assert.True(Val(summary.Rows(0).Cells(4).Value) > 0)
                Assert.True(IO.File.Exists(pdf))
                Assert.True(PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount >= 5)
            End Using
        Finally
            Sql("delete from AgencyMaster where AgencyCode='H5-814'")
        End Try
    End Sub

    <Fact>
    Public Sub SOcalMat_MaturityThatPaysTheAmountOverTheSettlementYears()
        ' Five yearly instalments of 223.96 per thousand: 22396 a year needs 100000 at maturity.
        Assert.Equal(100000.0, AllCal.SOcalMat(22396, 5))
        ' No settlement option (one year) or a term the table does not hold: paid in one sum.
        Assert.Equal(50000.0, AllCal.SOcalMat(50000, 1))
        Assert.Equal(50000.0, AllCal.SOcalMat(50000, 15))
    End Sub

    <Fact>
    Public Sub DOsummary_SumsThePoliciesByAgeAndNeverShowsANegativeNetReceived()
        Dim flows As DataGridView = CashFlowGrid(10)
        ' Two policies: the second starts a year later, at age 31.
        flows.Rows.Add(2024, 30, 100000, 200000, 5000, 500, 4500, 0, 0, 0)
        flows.Rows.Add(2025, 31, 100000, 200000, 5000, 500, 4500, 0, 0, 0)
        flows.Rows.Add(2025, 31, 50000, 50000, 3000, 300, 2700, 100, 90, 10000)
        Dim summary As DataGridView = CashFlowGrid(11)

        AllCal.DOsummary(flows, summary)

        Assert.Equal(2, summary.Rows.Count)
        Assert.Equal(2025.0, CDbl(summary.Rows(1).Cells(0).Value))
        Assert.Equal(150000.0, CDbl(summary.Rows(1).Cells(2).Value))
        Assert.Equal(7200.0, CDbl(summary.Rows(1).Cells(6).Value))
        ' Net received is maturity less net premium: 10000 - 7200, and 0 (not -4500) at age 30.
        Assert.Equal(2800.0, CDbl(summary.Rows(1).Cells(10).Value))
        Assert.Equal(0.0, CDbl(summary.Rows(0).Cells(10).Value))
    End Sub

    <Fact>
    Public Sub R189_AnnuityRatesComeFromThe810TablePlusThePurchasePriceBand()
        Dim rateY As Double = AllCal.JeevanSeltavexFinalTable810w(45, 1, "Y")
        Dim rateM As Double = AllCal.JeevanSeltavexFinalTable810w(45, 1, "M")
        Assert.True(rateY > 0)

        ' 600000 falls in the 500000-749999 band: +4.0 yearly, +3.5 monthly, per thousand.
        Dim annuity() As Double = ABC_189_New.R189(45, 1, 600000)
        Assert.Equal(Math.Round(600 * (rateY + 4.0)), annuity(0))
        Assert.Equal(Math.Round(600 * (rateM + 3.5) / 12), annuity(3))

        ' Below 250000 no band applies, and option 0 reads the same rates as option 1.
        Assert.Equal(Math.Round(200 * rateY), ABC_189_New.R189(45, 0, 200000)(0))
    End Sub

    <Fact>
    Public Sub GetGSVF_G_ReturnsGuaranteedAndSpecialFactorsOrZeros()
        Dim gsvf() As String = AllCal.GetGSVF_G("3", "Y", "814", "15")
        Assert.Equal(2, gsvf.Length)
        Assert.Equal(0.35, CDbl(gsvf(0)))
        Assert.Equal(0.1766, CDbl(gsvf(1)))
        ' Only the first letter of the mode counts.
        Assert.Equal(gsvf, AllCal.GetGSVF_G("3", "Quarterly", "814", "15"))
        Assert.Equal({"0", "0"}, AllCal.GetGSVF_G("1", "Y", "814", "14"))
    End Sub

    <Fact>
    Public Sub GSF_ENDOW814_OneRowAYearThenTheMaturityRow()
        Dim dg As DataGridView = CashFlowGrid(10)
        AllCal.GSF_ENDOW814(814, 30, 15, 15, "01/04/2024", 1, 100000, 6500, 100000, "Yes", 0, 40, "No", "Yearly", "No", "No", dg)

        Assert.Equal(16, dg.Rows.Count)
        Assert.Equal(2024, CInt(dg.Rows(0).Cells(0).Value))
        Assert.Equal(44, CInt(dg.Rows(14).Cells(1).Value))
        ' Premium only while paying, no surrender value in the first three years.
        Assert.True(CDbl(dg.Rows(0).Cells(4).Value) > 0)
        Assert.Equal(0.0, CDbl(dg.Rows(2).Cells(7).Value))
        ' Maturity row: the cover of the last year, sum assured with the bonus of 15 years and
        ' the final addition.
        Assert.Equal(CDbl(dg.Rows(14).Cells(2).Value), CDbl(dg.Rows(15).Cells(9).Value))
        Assert.True(CDbl(dg.Rows(15).Cells(9).Value) > 100000)
    End Sub

    <Fact>
    Public Sub GSF_ENDOW845_PaysPremiumForPPTYearsThenEightPercentAYearToAge100()
        Dim dg As DataGridView = CashFlowGrid(10)
        AllCal.GSF_ENDOW845(945, 40, 60, 15, "01/04/2024", 1, 200000, 9000, 0, "No", 0, 0, "Yes", "Yearly", "No", "No", dg)

        Assert.Equal(61, dg.Rows.Count)
        Assert.True(CDbl(dg.Rows(14).Cells(4).Value) > 0)
        Assert.Equal(0.0, CDbl(dg.Rows(15).Cells(4).Value))
        Assert.Equal(0.0, CDbl(dg.Rows(14).Cells(9).Value))
        Assert.Equal(16000.0, CDbl(dg.Rows(15).Cells(9).Value))
        Assert.Equal(16000.0, CDbl(dg.Rows(59).Cells(9).Value))
        ' With no bonus the last row pays the sum assured (and the FAB of 60 years).
        Assert.Equal(100, CInt(dg.Rows(60).Cells(1).Value))
        Assert.True(CDbl(dg.Rows(60).Cells(9).Value) >= 200000)
    End Sub

    <Fact>
    Public Sub GSF_ENDOW832_PaysBackAFifthAtTheChildsAges18_20_22()
        Dim dg As DataGridView = CashFlowGrid(10)
        ' Child aged 5: term 20, the money backs fall in policy years 14, 16 and 18.
        AllCal.GSF_ENDOW832(932, 30, 5, 20, 20, "01/04/2024", 1, 100000, 5000, 0, "No", 0, 0, "Yes", "Yearly", "No", "No", "NO", dg)

        Assert.Equal(21, dg.Rows.Count)
        Assert.Equal(20000.0, CDbl(dg.Rows(13).Cells(9).Value))
        Assert.Equal(0.0, CDbl(dg.Rows(14).Cells(9).Value))
        Assert.Equal(20000.0, CDbl(dg.Rows(15).Cells(9).Value))
        Assert.Equal(20000.0, CDbl(dg.Rows(17).Cells(9).Value))
        ' 40% of the sum assured is left for maturity at 25.
        Assert.Equal(25, CInt(dg.Rows(20).Cells(1).Value))
        Assert.True(CDbl(dg.Rows(20).Cells(9).Value) >= 40000)
    End Sub

End Class
