Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Perfect_Agent_Plus

''' <summary>
''' The discontinued-plan calculator (Mainpr), the presentation engine it feeds (GeneratePresentation,
''' Pdfpages.SingleFile) with its Send Email button, and the loan / surrender / maturity calculator
''' (NewLSM), each driven through the forms' own routines on the PerfectNDB.mdb laid beside the program.
''' The tables, files, fields of m and default form instances the tests touch are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class PresentationTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"inputtoPresentation", "bonusrates02", "svtable", "CashFlowSheet",
        "cashflowsheetSUMMARY", "cashflowsheetTOTALS", "cashflowsheetULIP", "CashFlowSheetVARLIFE", "packagecompocombos",
        "graphtable", "singledoublepresentations", "Combocontrolserialnumbertable", "combocontrolandPresentationLinker", "NewImageLocations", "AgencyMaster", "AgentProfile", "customernameandaddress",
        "TPrates", "AgeExtraRates", "TPrates186", "mortrates805806", "arogyacharttablesummary", "EarlierPolicies"}
    Private ReadOnly saved As New Dictionary(Of String, DataTable)
    Private ReadOnly savedFields As New Dictionary(Of Reflection.FieldInfo, Object)
    Private ReadOnly savedContext As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
    Private ReadOnly files As New Dictionary(Of String, Byte())
    Private ReadOnly folders As New List(Of String)

    Public Sub New()
        For Each t As String In Tables
            saved(t) = Query("select * from " & t)
        Next
        ' Calculate and Show Report set many of m's fields (SglSA, CSRNO, PSRNo1, MultiBit, TaxSlabSaved ...).
        For Each field As Reflection.FieldInfo In GetType(m).GetFields(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            If Not field.IsLiteral AndAlso Not field.IsInitOnly Then savedFields(field) = field.GetValue(Nothing)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        With Perfect_Agent_Plus.My.MyProject.Forms
            .Mainpr = Nothing
            .GeneratePresentation = Nothing
            .MoneyBackWithPension820 = Nothing
            .DataGrid = Nothing
            .BDI = Nothing
            .commission = Nothing
            .Varishthbimayozna = Nothing
            .GeneratePresentations828 = Nothing
        End With
        Threading.SynchronizationContext.SetSynchronizationContext(savedContext)
        For Each file In files
            If file.Value IsNot Nothing Then
                System.IO.File.WriteAllBytes(file.Key, file.Value)
            ElseIf System.IO.File.Exists(file.Key) Then
                System.IO.File.Delete(file.Key)
            End If
        Next
        For Each made As String In folders
            If System.IO.Directory.Exists(made) Then System.IO.Directory.Delete(made, True)
        Next
        For Each t As String In Tables
            Restore(t, saved(t))
        Next
        For Each field In savedFields
            field.Key.SetValue(Nothing, field.Value)
        Next
    End Sub

    ''' <summary>Puts the file back as it is now (or removes it) when the test ends.</summary>
    Private Sub Keep(ByVal path As String)
        files(path) = If(System.IO.File.Exists(path), System.IO.File.ReadAllBytes(path), Nothing)
    End Sub

    ''' <summary>The folder beside the program, made if absent and then removed when the test ends.</summary>
    Private Function Folder(ByVal ParamArray names() As String) As String
        Dim path As String = Application.StartupPath
        For Each name As String In names
            path = System.IO.Path.Combine(path, name)
            If Not System.IO.Directory.Exists(path) Then
                If folders.Count = 0 OrElse Not path.StartsWith(folders.Last()) Then folders.Add(path)
                System.IO.Directory.CreateDirectory(path)
            End If
        Next
        Return path
    End Function

    ''' <summary>Chooses value in a drop-down list, as the user picks it.</summary>
    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal value As String)
        If Not combo.Items.Contains(value) Then combo.Items.Add(value)
        combo.SelectedItem = value
    End Sub

    ''' <summary>Mainpr (the default instance the modules use) filled for an endowment (plan 103) proposal.</summary>
    Private Shared Function Plan103Proposal(ByVal mode As String) As Mainpr
        Dim f As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
        ' Opened as from the Discontinued Plans menu: its Load lays out the premium grid D1.
        f.Show()
        f.txtNameTitle1.Text = "Mr."
        f.txtLA.Text = "Ravi Kumar"
        f.txtPlanCode.Text = "103"
        Pick(f.ComboPolTerm, "20")
        Pick(f.ComboPPT, "20")
        Pick(f.ComboMode, mode)
        f.txtSA.Text = "100000"
        f.txtNBD.Text = "30"
        f.txtEntryAge.Text = "30"
        ' A date picker gives its text once it has its window, as on the open form.
        Dim docWindow As IntPtr = f.txtDOC.Handle
        f.txtDOC.Value = Today
        f.txtBonusRate.Text = "40"
        f.RadioPrm.Checked = False
        f.RadioMat.Checked = False
        f.RadioSA.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub Mainpr_Plan103_PremiumIsTabularRateLessModeLoadAndRebate()
        ' Tabular rate per 1000 SA, less 3 % for yearly mode (1.5 % for half-yearly, paid in halves) and the
        ' rebate of 1 per 1000 for SA 55000-100000.
        Dim rate As Double = TPrates.TPRateTables.TPratesNew("103", "20", "20", "30")
        Assert.True(rate > 0)
        Dim f As Mainpr = Plan103Proposal("Yearly")
        Invoke(f, "CalPremium")
        Assert.Equal(Math.Round((rate - rate * 3 / 100 - 1) * 100000 / 1000), Val(f.txtPrm.Text))

        Pick(f.ComboMode, "Half-Yearly")
        Invoke(f, "CalPremium")
        Assert.Equal(Math.Round((rate - rate * 1.5 / 100 - 1) * 100000 / 1000 / 2), Val(f.txtPrm.Text))

        ' Plan 106 (rate 50) with an age extra of 2 per 1000: the extra is part of the yearly figure
        ' that each mode divides, so a quarter is ((50 - 1) * 100 + 200) / 4 and a month / 12.
        Execute("insert into TPrates (Age, PlanNo, PremTerm, Rate, Term) values (30, 106, 20, 50, 20)")
        Execute("insert into AgeExtraRates (age, ExtraPrm, plan, polterm) values (30, 2, 106, 20)")
        f.txtPlanCode.Text = "106"
        f.CBageExtraPrm.Checked = True
        Invoke(f, "FillGrid106")
        Assert.Equal({1275.0, 425.0}, {Val(f.D1(5, 0).Value), Val(f.D1(6, 0).Value)})

        ' Plan 165's accident cover (row 1) is capped at 5,000,000: the row shows the cover it prices.
        f.txtPlanCode.Text = "165"
        f.txtSA.Text = "6000000"
        f.txtLBD.Text = "29"
        f.D1(0, 1).Value = True
        Invoke(f, "FillGrid165", 1000.0)
        Assert.Equal({5000000.0, 5000.0}, {Val(f.D1(2, 1).Value), Val(f.D1(3, 1).Value)})
        ' Its guaranteed maturity per 1000 for entry age 31 and term 4.
        Invoke(f, "CalculateGuaranteedMatAmount", 31, 4)
        Assert.Equal(3637.0, CDbl(Member(f, "GMArate")))

        ' Below the band of 55000 (plan 108, 52000) and of 200000 (plan 820, 195000) there is no rebate.
        Pick(f.ComboMode, "Yearly")
        f.txtPlanCode.Text = "108"
        Pick(f.ComboPolTerm, "25")
        Pick(f.ComboPPT, "18")
        f.txtSA.Text = "52000"
        rate = TPrates.TPRateTables.TPratesNew("108", "25", "18", "30")
        Assert.True(rate > 0)
        Invoke(f, "CalPrm108")
        Assert.Equal(Math.Round((rate - rate * 3 / 100 - 0) * 52000 / 1000), Val(f.txtPrm.Text))
        ' Its accident cover follows the sum assured when that is raised.
        f.D1(0, 1).Value = True
        Invoke(f, "FillGrid108")
        f.txtSA.Text = "55000"
        Invoke(f, "FillGrid108")
        Assert.Equal(55000.0, Val(f.D1(2, 1).Value))
        f.txtPlanCode.Text = "820"
        Pick(f.ComboPolTerm, "20")
        Pick(f.ComboPPT, "15")
        f.txtSA.Text = "195000"
        rate = TPrates.TPRateTables.TPratesNew("820", "20", "15", "30")
        Assert.True(rate > 0)
        Invoke(f, "CalPrm820")
        Assert.Equal(Math.Round((rate - rate * 2 / 100 - 0) * 195000 / 1000), Val(f.txtPrm.Text))

        ' Plan 186, PPT 3, SA 200000, rates 400 / 300: the yearly columns take 2 % and the rebates
        ' 7.5 / 3.75 off; the half-yearly columns 5 and 6 only the rebates, and are halved.
        Execute("insert into TPrates186 (planno, term, premterm, age, FirstYear, Subseyear) values (186, 10, 3, 30, 400, 300)")
        f.txtPlanCode.Text = "186"
        Pick(f.ComboMode, "Yearly")
        Pick(f.ComboPolTerm, "10")
        Pick(f.ComboPPT, "3")
        f.txtSA.Text = "200000"
        Invoke(f, "FillGrid186")
        Assert.Equal({76900.0, 58050.0, 39250.0, 29625.0}, {Val(f.D1(3, 0).Value), Val(f.D1(4, 0).Value), Val(f.D1(5, 0).Value), Val(f.D1(6, 0).Value)})

        ' Plan 805 fund, no mortality rows, LA rate 8: each year grows by 1.14. A yearly 10000 less
        ' 27.5 % is 7250, grown 8265; with 9250 in year 2 it is (9250 + 8265) x 1.14 = 19967.
        Execute("delete from mortrates805806")
        Pick(f.ComboPolTerm, "2")
        f.txtPlanCode.Text = "805"
        f.txtLArate.Text = "8"
        f.txtSA.Text = "100000"
        Invoke(f, "FindInstantMaturity805806", 10000.0)
        Assert.Equal("19967", f.txtMatAmt.Text)
    End Sub

    <Fact>
    Public Sub Mainpr_Plan48_PremiumGiven_FindsTheFirstSumAssuredWhosePremiumReachesIt()
        ' Term 20, paying term 15, age 30: rate row UPe is 60.4 per 1000; less 3 % yearly and the rebate of 2
        ' above 100000 it is 56.588. On the 5000 steps 175000 costs 9903 and 180000 costs 10186.
        Dim f As Mainpr = Plan103Proposal("Yearly")
        f.txtPlanCode.Text = "48"
        Pick(f.ComboPPT, "15")
        f.RadioSA.Checked = False
        f.RadioPrm.Checked = True
        f.txtPrm.Text = "10000"

        f.btnCalculate.PerformClick()

        Assert.Equal({"180000", "10186"}, {f.txtSA.Text, f.txtPrm.Text})
    End Sub

    <Fact>
    Public Sub Mainpr_Plan811_PremiumTypedWithSeparators_GivesTheSumAssured()
        ' The range hint shows the premium as "15,000 - 1,00,000"; typed so, a yearly 20,000 is in range and
        ' the sum assured is ten times it.
        Dim f As Mainpr = Plan103Proposal("Yearly")
        f.txtPlanCode.Text = "811"
        f.txtLArate.Text = "8"
        Pick(f.ComboFundType, "Debt")
        f.txtPrm.Text = "20,000"

        Dim texts As List(Of String) = Answering(Sub() Invoke(f, "calAllValues811"))

        Assert.DoesNotContain(texts, Function(t) t.Contains("not in the range"))
        Assert.Equal("200000", f.txtSA.Text)
    End Sub

    <Fact>
    Public Sub ShowReport_Plan103_WritesThePresentationPdfWithTheCashFlow()
        ' What an installed copy holds for a presentation: the agency that makes it and the logo LogoSet stored.
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencyAdd01, AgencyStreetCol, AgencyCity, AgencyPinCode, AgencyMobileNumber, AgencyEmailId, AgencySerial) values (?,?,?,?,?,?,?,?,?)",
                "M2AG", "M2 Agency", "1 Road", "Colony", "Pune", "411001", "9800000000", "m2@agency.example", -917)
        Execute("delete from NewImageLocations")
        Execute("insert into NewImageLocations (imgCode, img1) values ('IC1', ?)", "M2Logo.png")
        Dim logo As String = System.IO.Path.Combine(Folder("Images", "Cover", "Perfect"), "M2Logo.png")
        Keep(logo)
        Using picture As New System.Drawing.Bitmap(130, 75)
            picture.Save(logo, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim pdf As String = System.IO.Path.Combine(Folder("ECircular"), "sglplans.pdf")
        Keep(pdf)
        System.IO.File.Delete(pdf)
        Execute("delete from InputToPresentation")
        ' The presentation form builds the cash flow and the PDF when its logo has loaded, an event that
        ' the program's message loop hands back to the form's thread.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())

        Dim f As Mainpr = Plan103Proposal("Yearly")
        f.btnCalculate.PerformClick()
        f.Button4.PerformClick()
        Dim started As Date = Now
        Do Until System.IO.File.Exists(pdf) OrElse (Now - started).TotalSeconds > 20
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop

        Dim back As PdfDocument = PdfReader.Open(pdf, PdfDocumentOpenMode.Import)
        Assert.True(back.PageCount >= 2)
        ' The maturity row of the endowment: SA + 20 years' bonus at 40 per 1000 (+ FAB, none in an empty table).
        Dim summary As DataTable = Query("select xSBMatAmount, xAnnualisedPremium from cashflowsheetSUMMARY")
        Assert.Equal(21, summary.Rows.Count)
        Assert.Equal(100000 + 40 * 100000 * 20 / 1000, CDbl(summary.Rows(20)("xSBMatAmount")))
        Assert.Equal(Val(f.txtPrm.Text), CDbl(summary.Rows(0)("xAnnualisedPremium")))
        ' The cash-flow page is headed with the customer, the age and the agency of the presentation.
        Dim text As String = PdfText(pdf)
        Assert.Contains("Mr. Ravi Kumar", text)
        Assert.Contains("Age 30", text)
        Assert.Contains("M2 Agency", text)
    End Sub

    <Fact>
    Public Sub ArogyaSummaryChart_PdfIsNamedForTheProposerAndHoldsEveryYear()
        ' Fifty chart years: page 1 of the table holds 45 rows, page 2 the other five.
        Execute("delete from arogyacharttablesummary")
        For year As Integer = 1 To 50
            Execute("insert into arogyacharttablesummary (aryear, arrelation, arnrc, ararc, arhcb, armsb, ardcsb, arosb, artotalsurgerycover) values (?,?,?,?,?,?,?,?,?)",
                    year, "Self", 300000, 300000, "1000", "250000", "25000", "50000", 500000)
        Next
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencySerial) values (?,?,?)", "M2AG", "M2 Agency", -917)
        Dim folder As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Perfect Plan Presentation")
        Using f As New ShowSummaryBenefitsArogya
            f.Show()
            f.txtName.Text = "Asha Rao"
            f.GDComboAgencyCode.Text = "M2AG"
            Answering(Sub() f.btnSHOW.PerformClick())
        End Using
        Dim pdf As String = System.IO.Directory.GetFiles(folder, "Asha Rao*.pdf").Single()
        Dim text As String = PdfText(pdf)
        System.IO.File.Delete(pdf)
        ' Year n of the chart is this year + n - 1; years 44 and 45 end page 1.
        Assert.Contains(CStr(Today.Year + 43), text)
        Assert.Contains(CStr(Today.Year + 44), text)
        Assert.Contains(CStr(Today.Year + 49), text)
    End Sub

    <Fact>
    Public Sub Mainpr_ServiceTaxAndBackDatingInterest_TakeTheTotalsRow()
        Dim f As Mainpr = Plan103Proposal("Y")
        f.btnCalculate.PerformClick()
        Dim premium As Double = Val(f.txtPrm.Text)

        f.SerTax.Checked = True

        ' 3.625 % service tax in row 5, added to the yearly total in row 6.
        Dim tax As Double = Math.Round(premium * 0.03625)
        Assert.Equal(tax, Val(f.D1(3, 5).Value))
        Assert.Equal(premium + tax, Val(f.D1(3, 6).Value))
        f.chBDint.Checked = True
        Assert.Equal(CStr(premium + tax), Perfect_Agent_Plus.My.MyProject.Forms.BDI.txtPrmAmount.Text)
    End Sub

    <Fact>
    Public Sub Mainpr_Comm_ShowsTheCommissionChartPage()
        Dim f As Mainpr = Plan103Proposal("Y")
        f.btnCalculate.PerformClick()

        f.Button5.PerformClick()
        Application.DoEvents()

        Dim c As commission = Perfect_Agent_Plus.My.MyProject.Forms.commission
        ' The chart page goes to a browser that fills the window (Mono's renders nothing).
        Assert.True(c.Visible)
        Assert.Equal(c.ClientSize, c.WebBrowser1.Size)
        Assert.Contains("Commission Flow Summary", c.Label1.Text)
        ' Plan 836 at a paying term of 10 pays 20 % in year 1, and the chart shows the same 40 % bonus as the headline figures.
        Dim msg() As Integer = perfectDBnew_Part1.af.AgentCommissionMSG(836, 20, 10, 2020, 4000)
        Assert.Equal({800, 300, 200, 320}, msg.Take(4).ToArray())
        Assert.Contains("<td>800</td><td>320</td>", perfectDBnew_Part1.af.AgentCommissionChart(836, 20, 10, 2020, 4000))
    End Sub

    <Fact>
    Public Sub SendEmail_MailsThePresentationNoteFromTheAgentToTheCustomer()
        m.CSRNO = 99917
        Execute("delete from AgentProfile")
        Execute("insert into AgentProfile (AgntFirstName, AgntlastName, AgntEmail) values (?,?,?)", "Asha", "Rao", "asha.rao@agency.example")
        Execute("insert into customernameandaddress (xcsrno, CSRNameTitle, CSRName, CSRadd, CSRMobileno, CSRemailid) values (?,?,?,?,?,?)",
                99917, "Mr.", "Ravi Kumar", "1 Road", "9800000001", "ravi.kumar@client.example")
        Dim mailFolder As String = Folder("SentMail")
        Dim before As New HashSet(Of String)(System.IO.Directory.GetFiles(mailFolder))

        ' The presentation the form's viewer holds.
        Dim pdf As String = System.IO.Path.Combine(Folder("ECircular"), "sglplans.pdf")
        Keep(pdf)
        Using doc As New PdfDocument()
            doc.AddPage()
            doc.Save(pdf)
        End Using

        Dim said As List(Of String)
        Using g As New GeneratePresentation()
            g.AxAcroPDF1.src = pdf
            said = Answering(Sub() Invoke(g, "btnSendEmail_Click", g.btnSendEmail, EventArgs.Empty))
        End Using

        Assert.Equal({"Mail has been sent!"}, said)
        Dim sent As String = System.IO.Directory.GetFiles(mailFolder).Single(Function(x) Not before.Contains(x))
        Keep(sent)
        Dim mail As String = System.IO.File.ReadAllText(sent)
        Assert.Contains("From: asha.rao@agency.example", mail)
        Assert.Contains("To: ravi.kumar@client.example", mail)
        Assert.Contains("Subject: Daltenor Designer Plan Illustration", mail)
        Dim attached As String = mail.Substring(mail.IndexOf("filename=sglplans.pdf"))
        attached = attached.Substring(0, attached.IndexOf("--")).Substring(attached.IndexOf(vbCrLf & vbCrLf))
        Assert.Equal(System.IO.File.ReadAllBytes(pdf), Convert.FromBase64String(attached))
    End Sub

    <Fact>
    Public Sub VPBY828_AgentCopy_AddsThePageWithThePurchasePriceAndThePension()
        Dim pdf As String = System.IO.Path.Combine(Folder("ECircular"), "Sgl828.pdf")
        Keep(pdf)
        Dim f As Varishthbimayozna = Perfect_Agent_Plus.My.MyProject.Forms.Varishthbimayozna
        f.Show()
        f.txtName.Text = "Ravi Kumar"
        f.txtAge.Text = "62"
        f.DOC.Text = "01/04/2024"
        f.txtPurchase.Text = "500000"
        f.ComboPenMode.Text = "Monthly"
        f.txtPension.Text = "3083"
        f.btnCalculate.PerformClick()
        f.btnShow.PerformClick()

        Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentations828.Acopy.Checked = True

        ' The 828 row: purchase price 5,00,000 as the sum assured; the pension (column 8) with 3.625 % tax as
        ' the single premium, 3083 x 1.03625 = 3,195; the monthly pension 3,083 and 0 in the other modes.
        Dim text As String = System.Text.RegularExpressions.Regex.Replace(PdfText(pdf), "\s+", " ")
        Assert.Contains("Modewise Summary of Installment Premiums", text)
        Assert.Contains("01/04/2024 828 0 1 5,00,000 0 3,195 0 0 0 3,083", text)

        ' A table of exactly 20 rows fills one agent-copy page, with no empty page after it.
        Dim grid As New DataGridView() With {.AllowUserToAddRows = False}
        For c As Integer = 0 To 21
            grid.Columns.Add("C" & c, "C" & c)
        Next
        For r As Integer = 1 To 20
            grid.Rows.Add(Enumerable.Repeat(CObj("1"), 22).ToArray())
        Next
        Dim code As String = Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentations828.GDComboAgencyCode.Text
        Using doc As New PdfDocument()
            NewPDFReport.ReportPages.AddPageAgentCopy828("62", "Ravi Kumar", code, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, New String() {}, grid, doc)
            Assert.Equal(1, doc.PageCount)
        End Using
        Using doc As New PdfDocument()
            NewPDFReport.ReportPages.AddPageAgentCopy("Ravi Kumar", "62", code, "ABCDEFGHIJKLMNO", {4, 0, 2, 3, 6, 8, 20, 21, 14, 15, 16, 17, 18, 19}, New String() {}, grid, doc)
            Assert.Equal(1, doc.PageCount)
        End Using
    End Sub

    <Fact>
    Public Sub MultiPlans_TotalsTheCashFlowOfEveryPlan()
        ' Two years of the summed cash flow: premiums with paise, and a year with no tax saved.
        Execute("delete from cashflowsheetSUMMARY")
        Execute("insert into cashflowsheetSUMMARY (xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount) values (2020, 30, 100000, 0, 1000.4, 300, 700.4, 0, 0, 0)")
        Execute("insert into cashflowsheetSUMMARY (xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount) values (2021, 31, 100000, 0, 1000.4, NULL, 1000.4, 0, 0, 5000)")
        Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.PicPDF.Image = New System.Drawing.Bitmap(10, 10)
        Dim pdf As String = System.IO.Path.Combine(Folder("ECircular"), "multi.pdf")
        Keep(pdf)
        System.IO.File.Delete(pdf)

        ' The user saves the presentation as pdf.
        Dim answer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    If box.Controls.OfType(Of Label)().Any(Function(l) l.Text = "File name:") Then
                        box.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = pdf
                        box.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                    Else
                        box.Close()
                    End If
                Next
            End Sub
        answer.Start()
        Try
            Perfect_Agent_Plus.Pdfpages.MultiPlans()
        Finally
            answer.Dispose()
        End Try

        Assert.Matches("Total\s+2,001\s+300\s+1,701\s+5,000", PdfText(pdf))
    End Sub

    <Fact>
    Public Sub NewLSM_Plan14WithoutMaster_GivesLoanSurrenderAndMaturity()
        ' A 20-year endowment of 100000 started 10 years ago, paid yearly up to today; the rates the
        ' user fills: the vested bonus of its start year (400 per 1000) and the SV factor at 10 years.
        Dim doc As Date = Today.AddYears(-10)
        Execute("delete from bonusrates02 where Commyear=?", doc.Year)
        Execute("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, 'A', ?, 5, 50, 1000, 10000000)", doc.Year)
        Execute("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, 'J', ?, 5, 50, 1000, 10000000)", doc.Year)
        Execute("delete from svtable where term=20")
        Execute("insert into svtable (term, duration, svvalue) values (20, 10, 50)")

        Using f As New NewLSM()
            f.txtPolicyNumber.Text = "123456789"
            f.cmbPlanCode.Text = "14"
            f.cmbPolTerm.Text = "20"
            f.cmbPPT.Text = "20"
            f.txtSA.Text = "100000"
            f.ComboMode.Text = "Yearly"
            ' The form reads its date pickers as dd/MM/yyyy text; a picker gives its text once it has its window.
            For Each picker As DateTimePicker In {f.DOCdate, f.FUPdate, f.TodayDate}
                Dim pickerWindow As IntPtr = picker.Handle
            Next
            f.DOCdate.Value = doc
            f.FUPdate.Value = Today
            f.TodayDate.Value = Today
            Invoke(f, "btnCal_Click", f, EventArgs.Empty)

            ' Vested bonus 400 per 1000; paid-up value = 10 of 20 years of SA plus the vested bonus.
            Assert.Equal(40000.0, Val(f.txtVB.Text))
            Assert.Equal(50000.0 + 40000.0, Val(f.txtPV.Text))
            ' Surrender value = paid-up value x SV factor 50 %; loan = 90 % of it, down to a multiple of 250.
            Assert.Equal(45000.0, Val(f.txtSV.Text))
            Assert.Equal(40500.0 - 40500.0 Mod 250, Val(f.txtLV.Text))
            ' Maturity: SA + FAB + vested bonus + bonus for the 10 years still to pay.
            Assert.True(Val(f.txtMatValue.Text) >= 100000.0 + 40000.0)

            ' Plan 178 with two years paid has no maturity value yet: 0, not the plan-14 figure above.
            f.cmbPlanCode.Text = "178"
            f.cmbPolTerm.Text = "10"
            f.cmbPPT.Text = "10"
            f.txtSA.Text = "100000"
            f.DOCdate.Value = Today.AddYears(-2)
            f.FUPdate.Value = Today
            Answering(Sub() Invoke(f, "btnCal_Click", f, EventArgs.Empty))
            Assert.Equal("0", f.txtMatValue.Text)

            ' A plan-14 policy past its 20-year term: the maturity message, then every value shown as 0.
            f.cmbPlanCode.Text = "14"
            f.cmbPolTerm.Text = "20"
            f.cmbPPT.Text = "20"
            f.txtSA.Text = "100000"
            f.DOCdate.Value = Today.AddYears(-25)
            f.FUPdate.Value = Today.AddYears(-5)
            Dim said As List(Of String) = Answering(Sub() Invoke(f, "btnCal_Click", f, EventArgs.Empty))
            Assert.Contains("Policy has matured", said)
            Assert.Equal({"0", "0", "0", "0"}, {f.txtVB.Text, f.txtSV.Text, f.txtLV.Text, f.txtMatValue.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ProposalGridLoads_BeforeAnySave_ShowTheEarlierPoliciesTotals()
        ' Until SaveCot sets it to "T" the today/old/all flag is empty: no proposal rows are read.
        m.TodayOldAll = ""
        m.CSRNO = 917
        Execute("insert into EarlierPolicies (xname, xBaseSA, xAccSA, Xtrsa, xCIRSA, Xcsrno) values ('Ravi Kumar', 200000, 0, 0, 0, 917)")
        Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim other As New otherClass
        GetType(otherClass).GetMethod("loads", Hidden).Invoke(other, Nothing)
        Assert.Equal("200000", CType(GetType(otherClass).GetField("txtTSA_T", Hidden).GetValue(other), TextBox).Text)
        Using f As New seltavex189
            GetType(seltavex189).GetMethod("inputtoPresentationNEW", Hidden).Invoke(f, Nothing)
            Assert.Equal("200000", f.txtTSA_T.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Four saved proposals of one customer (CSR 501), PSR A1 to A4, as Mainpr's Save stores them: a yearly
    ''' plan 14, a monthly-ordinary plan 14, a monthly-ECS plan 75 and a quarterly child plan 102 with its
    ''' premium waiver benefit.
    ''' </summary>
    Private Shared Sub SaveFamilyProposals()
        Execute("delete from inputtoPresentation")
        For Each p As Object() In {New Object() {"A1", "014", "Yearly", "BaseYlyPremium", 5000},
                                   New Object() {"A2", "014", "M-ORD", "BaseMlyORDPremium", 450},
                                   New Object() {"A3", "075", "M-ECS", "BaseMlyECSPremium", 300},
                                   New Object() {"A4", "102", "Quarterly", "BaseQlyPremium", 1300}}
            Execute("insert into inputtoPresentation (CSRNo, PSRNo1, PSRNo2, NameTitle, Name, EntryAge, Plancode, PolicyTerm, PremiumTerm, BaseSumAssured, PremiumMode, " & p(3) & ") values (501, ?, '0', 'Mr.', 'Ravi Kumar', 30, ?, 20, 20, 100000, ?, ?)", p(0), p(1), p(2), p(4))
        Next
        ' The monthly plans' other monthly premium: 430 by ECS for A2, 320 ordinary for A3.
        Execute("update inputtoPresentation set BaseMlyECSPremium = 430 where PSRNo1 = 'A2'")
        Execute("update inputtoPresentation set BaseMlyORDPremium = 320 where PSRNo1 = 'A3'")
        Execute("update inputtoPresentation set CHLDPWBQlyPremium = 40 where PSRNo1 = 'A4'")
        For Each part As String In {"Base", "Acc", "TR", "CIR", "CIRPWB", "CHLDPWB"}
            For Each mode As String In {"Yly", "Hly", "Qly", "MlyECS", "MlyORD", "Single"}
                If Not (part.EndsWith("PWB") AndAlso mode = "Single") Then Execute("update inputtoPresentation set " & part & mode & "Premium = 0 where " & part & mode & "Premium is null")
            Next
        Next
        Execute("update inputtoPresentation set AccSumAssured = 0, TermSumAssured = 0, CIRSumAssured = 0")
    End Sub

    <Fact>
    Public Sub FamilyPresentationModify_Cancelled_KeepsTheProposalAndTheList()
        SaveFamilyProposals()
        Using f As New inputtoPresentationNEW_EP
            f.Show()
            f.D1.CurrentCell = f.D1(0, 1)
            Invoke(f, "D1_Click", f.D1, EventArgs.Empty)
            Dim said As List(Of String) = Answering(Sub() f.btnDoModification.PerformClick(), "Cancel")
            Assert.Equal({"You have chosen to modify policy in row number 2"}, said)
            Assert.Equal(4, Query("select * from inputtoPresentation where CSRNo = 501").Rows.Count)
            Assert.True(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FamilyPresentationDelete_RemovesTheTickedProposalsAndListsTheRest()
        SaveFamilyProposals()
        Using f As New inputtoPresentationNEW_EP
            f.Show()
            ' Each proposal is listed once with the premium of its own mode, a child plan's with its waiver benefit.
            Dim listed As Func(Of String()) = Function() Enumerable.Range(0, f.D1.RowCount).Where(Function(r) CStr(f.D1(7, r).Value) <> "").Select(Function(r) CStr(f.D1(7, r).Value & " " & f.D1(6, r).Value)).ToArray()
            Assert.Equal({"A1 5000", "A2 450", "A3 300", "A4 1340"}, listed())
            f.D1(11, 0).Value = True
            Assert.Equal({"You have chosen to delete records which are marked checked"}, Answering(Sub() f.btnDELETE.PerformClick(), "Yes"))
            Assert.Equal({"A2", "A3", "A4"}, Query("select PSRNo1 from inputtoPresentation order by PSRNo1").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
            ' The list is read again: the proposals left, the first one heading it.
            Assert.Equal("A2", f.D1(7, 0).Value)
            Assert.Equal({"A2 450", "A3 300", "A4 1340"}, listed())
        End Using

        ' A proposal ticked below one left unticked goes too.
        SaveFamilyProposals()
        Using f As New inputtoPresentationNEW_EP
            f.Show()
            f.D1(11, 1).Value = True
            Answering(Sub() f.btnDELETE.PerformClick(), "Yes")
            Assert.Equal({"A1", "A3", "A4"}, Query("select PSRNo1 from inputtoPresentation order by PSRNo1").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub FamilyPresentationGenerate_OpensThePresentationOfTheTickedProposals()
        SaveFamilyProposals()
        Using f As New inputtoPresentationNEW_EP
            f.Show()
            f.ComboTaxRate.Text = "20.60"

            ' Nothing ticked: the list asks for a plan, also while a presentation is open.
            Assert.Equal({"Please select a plan in the right most column"}, Answering(Sub() f.btnGenerationPresentation.PerformClick()))
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.Show()
            ' Its logo, loading in the background, would then build a whole presentation: here only its being open counts.
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.logos = New PictureBox()
            Assert.Equal({"Please select a plan in the right most column"}, Answering(Sub() f.btnGenerationPresentation.PerformClick()))

            ' One proposal ticked: the presentation of that plan alone opens, at the slab chosen.
            f.D1(11, 0).Value = True
            Assert.Empty(Answering(Sub() f.btnGenerationPresentation.PerformClick()))
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.logos = New PictureBox()
            Assert.True(Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.Visible)
            Assert.Equal("N", m.MultiBit)
            Assert.Equal(20.6, m.TaxSlabSaved, 6)
            Dim chosen As DataTable = Query("select xpsrno1, xcsrno, xplancode, xpolterm, xppt, xsa, xentryAge from singledoublepresentations")
            Assert.Equal({"A1|501|014|20|20|100000|30"}, chosen.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))

            ' Two ticked, with that presentation still open: one combined presentation of both plans, linked under one serial.
            f.D1(11, 1).Value = True
            Assert.Empty(Answering(Sub() f.btnGenerationPresentation.PerformClick()))
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.logos = New PictureBox()
            Assert.Equal("Y", m.MultiBit)
            chosen = Query("select xpsrno1, xcsrno, xplancode, xpolterm, xppt, xsa, xentryAge, controlserialnumber from singledoublepresentations order by xpsrno1")
            Dim serial As Object = chosen.Rows(0)("controlserialnumber")
            Assert.Equal({"A1|501|014|20|20|100000|30|" & serial, "A2|501|014|20|20|100000|30|" & serial}, chosen.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
            Assert.Equal({"A1", "A2"}, Query("select PSRNo1 from combocontrolandPresentationLinker where ComboSerialNumber = ? order by PSRNo1", serial).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))

            ' One proposal and a blank row below the list ticked: the blank row is not counted, so that plan's own presentation opens.
            f.D1(11, 1).Value = False
            f.D1(11, f.D1.RowCount - 2).Value = True
            Assert.Empty(Answering(Sub() f.btnGenerationPresentation.PerformClick()))
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.logos = New PictureBox()
            Assert.Equal("N", m.MultiBit)
        End Using
    End Sub

    <Fact>
    Public Sub Null2_GivesEmptyTextForNothing()
        Assert.Equal("", Common.Null2(Nothing))
        Assert.Equal("Ravi", Common.Null2("Ravi"))
    End Sub

End Class
