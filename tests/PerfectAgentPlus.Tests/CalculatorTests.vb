Imports Perfect_Agent_Plus

''' <summary>
''' The current-plan calculators: a designer-plan job run through its form's own code, and the
''' rules of the look-ups the calculator forms share (AllCal, ABC_189_New).
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class CalculatorTests

    <Fact>
    Public Sub Retirement814_ShowPresentation_BuysOnePolicyPerMaturityAgeAndWritesThePdf()
        Dim pdf As String = IO.Path.Combine(Application.StartupPath, "ECircular", "PN814.pdf")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(pdf))
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        Execute("delete from AgencyMaster where AgencyCode='H5-814'")
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencyCity, AgencyMobileNumber) values (?,?,?,?)", "H5-814", "Ram Agent", "Pune", "98")
        Try
            Using f As New Pen814()
                Invoke(f, "Pen814_Load", f, EventArgs.Empty)
                Member(f, "GDComboAgencyCode").Text = "H5-814"
                Member(f, "txtName").Text = "SITA"
                Member(f, "txtYlyPrmBudget").Text = "100000"
                Member(f, "txtAge").Text = "30"
                Invoke(f, "txtAge_Leave", f, EventArgs.Empty)
                ' Plan 814 terms 12 to 35 that mature by 75: maturity ages 42 to 65.
                Dim fromAge As ComboBox = Member(f, "txtFromAge")
                Dim toAge As ComboBox = Member(f, "txtToAge")
                Assert.Equal("42", fromAge.Text)
                Assert.Equal("65", toAge.Text)
                toAge.Text = "45"

                Invoke(f, "Button2_Click", f, EventArgs.Empty)

                ' One policy for each maturity age 42 to 45, then the total row.
                Dim policies As DataGridView = Member(f, "DataGridView3")
                Assert.Equal(5, policies.Rows.Count)
                Assert.Equal("12", policies.Rows(0).Cells(1).Value.ToString())
                Assert.Equal("15", policies.Rows(3).Cells(1).Value.ToString())
                ' The yearly summary runs from age 30 to the last maturity row, one row an age.
                Dim summary As DataGridView = Member(f, "DataGridView2")
                Assert.Equal("30", summary.Rows(0).Cells(1).Value.ToString())
                Assert.True(Val(summary.Rows(0).Cells(4).Value) > 0)
                Assert.True(IO.File.Exists(pdf))
                Assert.True(PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount >= 5)
            End Using
        Finally
            Execute("delete from AgencyMaster where AgencyCode='H5-814'")
        End Try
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

End Class
