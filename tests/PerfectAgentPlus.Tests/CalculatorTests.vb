Imports Perfect_Agent_Plus

''' <summary>
''' The current-plan calculators: each calculator form's job run through its own Calculate and Show
''' handlers, down to the presentation PDF read back with PDFsharp, and the rules of the look-ups the
''' calculator forms share (AllCal, ABC_189_New). The rows, shared fields, default forms and output
''' files a job changes are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class CalculatorTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"AgencyMaster", "jeevanakshaycashflow", "TPrates", "GScashflowtable", "GScashflowtablesummary", "plansofferedtablewithtermrider", "NewQuotations"}
    Private Shared ReadOnly Holders() As Type = {GetType(m), GetType(Module3.q), GetType(Module8.u), GetType(X), GetType(PremiumFigures), GetType(Common), GetType(AllCal)}
    Private ReadOnly saved As New Dictionary(Of String, DataTable)
    Private ReadOnly savedFields As New Dictionary(Of Reflection.FieldInfo, Object)
    Private ReadOnly savedFiles As New Dictionary(Of String, Byte())
    Private ReadOnly formsBefore As New List(Of String)

    Public Sub New()
        For Each t As String In Tables
            saved(t) = Query("select * from " & t)
        Next
        For Each h As Type In Holders
            For Each fi As Reflection.FieldInfo In h.GetFields(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
                If Not fi.IsLiteral AndAlso Not fi.IsInitOnly Then savedFields(fi) = fi.GetValue(Nothing)
            Next
        Next
        For Each fi As Reflection.FieldInfo In DefaultForms()
            If fi.GetValue(Perfect_Agent_Plus.My.MyProject.Forms) IsNot Nothing Then formsBefore.Add(fi.Name)
        Next
        Execute("delete from AgencyMaster where AgencyCode='C2-AG'")
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencyCity, AgencyMobileNumber) values (?,?,?,?)", "C2-AG", "Ram Agent", "Pune", "98")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The default forms a job opened (calculators, presentations, and Main and images, whose pictures the PDF pages read) go.
        For Each fi As Reflection.FieldInfo In DefaultForms()
            If Not formsBefore.Contains(fi.Name) AndAlso fi.GetValue(Perfect_Agent_Plus.My.MyProject.Forms) IsNot Nothing Then
                Perfect_Agent_Plus.My.MyProject.Forms.GetType().GetProperty(fi.Name.Substring(2)).SetValue(Perfect_Agent_Plus.My.MyProject.Forms, Nothing)
            End If
        Next
        For Each t As String In Tables
            Restore(t, saved(t))
        Next
        For Each kv In savedFields
            kv.Key.SetValue(Nothing, kv.Value)
        Next
        For Each kv In savedFiles
            If kv.Value Is Nothing Then
                If IO.File.Exists(kv.Key) Then IO.File.Delete(kv.Key)
            Else
                IO.File.WriteAllBytes(kv.Key, kv.Value)
            End If
        Next
    End Sub

    ''' <summary>The fields behind My.Forms' default instances.</summary>
    Private Shared Function DefaultForms() As IEnumerable(Of Reflection.FieldInfo)
        Return Perfect_Agent_Plus.My.MyProject.Forms.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic) _
            .Where(Function(fi) GetType(Form).IsAssignableFrom(fi.FieldType) AndAlso fi.Name.StartsWith("m_")).ToList()
    End Function

    ''' <summary>A file the job writes (a name in ECircular, or a full path): noted for Dispose to put back, and removed.</summary>
    Private Function Output(ByVal name As String) As String
        Dim path As String = If(IO.Path.IsPathRooted(name), name, IO.Path.Combine(Application.StartupPath, "ECircular", name))
        If Not savedFiles.ContainsKey(path) Then savedFiles(path) = If(IO.File.Exists(path), IO.File.ReadAllBytes(path), Nothing)
        If IO.File.Exists(path) Then IO.File.Delete(path)
        Return path
    End Function

    ''' <summary>The pages of a written PDF, read back with PDFsharp's reader.</summary>
    Private Shared Function Pages(ByVal path As String) As Integer
        Assert.True(IO.File.Exists(path), path)
        Return PdfSharp.Pdf.IO.PdfReader.Open(path, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount
    End Function

    ''' <summary>
    ''' Runs action and answers the Save As dialog it opens with path, as the user types a name and presses Save;
    ''' closes its message boxes and returns their texts.
    ''' </summary>
    Private Shared Function SavingAs(ByVal path As String, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    If box.Controls.OfType(Of Label)().Any(Function(l) l.Text = "File name:") Then
                        box.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                        box.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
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
            answer.Stop()
            answer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Chooses the entry of a drop-down list that starts with text, as the user picks it.</summary>
    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal text As String)
        combo.SelectedItem = combo.Items.Cast(Of Object)().First(Function(x) x.ToString().StartsWith(text))
    End Sub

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
                ' The income starts at the first maturity age, in the year of the income part's first row.
                Dim text As String = PdfText(pdf)
                Assert.Contains("when you attain 42 years of age in the year " & CStr(Member(f, "DataGridView6").Rows(0).Cells(0).Value), text)
                ' It is the 12-year policy's sum assured with the bonus of the 914 rows, 38 a thousand a year (no final addition before 15 years).
                Dim sa As Double = Val(policies.Rows(0).Cells(6).Value)
                Assert.Matches("814/12/12\s+" & sa & "\s+0\s+38\s", text)
                Assert.Matches("(?m)^\s*12\s+42\s.*\s" & (sa + sa * 38 * 12 / 1000) & "\s", text)

                ' With no agency chosen the presentation is still written, without the agency lines.
                IO.File.Delete(pdf)
                CType(Member(f, "GDComboAgencyCode"), ComboBox).SelectedIndex = -1
                Dim said As List(Of String) = Answering(Sub() Invoke(f, "Button2_Click", f, EventArgs.Empty))
                Assert.Empty(said)
                Assert.True(IO.File.Exists(pdf))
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

    <Fact>
    Public Sub GSVofSpecial845_HalfStepsReadTheirOwnRows()
        Assert.Equal(38.72, AllCal.GSVofSpecial845(2.5, 15))
        Assert.Equal(86.29, AllCal.GSVofSpecial845(14.5, 15))
        Assert.Equal(82.57, AllCal.GSVofSpecial845(14, 15))
    End Sub

    <Fact>
    Public Sub GetChildComboControls_ListsOnlyTheComboBoxesAtAnyDepth()
        Using f As New Form()
            Dim outer As New ComboBox, inner As New ComboBox, panel As New Panel
            panel.Controls.Add(inner)
            f.Controls.AddRange(New Control() {New Label, outer, New Button, panel})
            Assert.Equal(New Object() {outer, inner}, Module8.u.GetChildComboControls(f).ToArray())
            Assert.Equal(New Object() {outer, inner}, Module3.q.GetChildComboControls(f).ToArray())
            Assert.Equal(New Object() {outer, inner}, ModuleEP2.z.GetChildComboControls(f).ToArray())
        End Using
    End Sub


    ''' <summary>The strings drawn on a PDF page, in drawing order.</summary>
    Private Shared Function TextOf(ByVal obj As PdfSharp.Pdf.Content.Objects.CObject) As String
        Dim s As New System.Text.StringBuilder
        If TypeOf obj Is PdfSharp.Pdf.Content.Objects.CString Then s.Append(DirectCast(obj, PdfSharp.Pdf.Content.Objects.CString).Value)
        If TypeOf obj Is PdfSharp.Pdf.Content.Objects.COperator Then
            For Each o In DirectCast(obj, PdfSharp.Pdf.Content.Objects.COperator).Operands : s.Append(TextOf(o)) : Next
        End If
        If TypeOf obj Is PdfSharp.Pdf.Content.Objects.CSequence Then
            For Each o In DirectCast(obj, PdfSharp.Pdf.Content.Objects.CSequence) : s.Append(TextOf(o)) : Next
        End If
        Return s.ToString()
    End Function

    <Fact>
    Public Sub SinglePlan914_CalculatesTheTabularPremiumAndShowWritesThePresentation()
        Dim pdf As String = Output("SglPlan.pdf")
        Dim f As NewSinglePlan = Perfect_Agent_Plus.My.MyProject.Forms.NewSinglePlan
        f.Show()
        f.txtNane.Text = "RAVI"
        ' The age lists the plans open to it; the plan lists its terms.
        f.txtAge.Text = "30"
        Pick(f.CbPlan, "914")
        Pick(f.CbTerm, "21")
        f.txtSA.Text = "500000"

        f.Button4.PerformClick()

        ' The yearly premium is the plan's tabular one for age 30 and term 21; riders and tax come on top.
        Dim tabular() As Double = AllCal.Pre_Cal(914, 30, 21, 21, 500000)
        Assert.True(tabular(0) > 0)
        Assert.Equal(tabular(0).ToString(), f.txtYlyBSA.Text)
        Assert.Equal(tabular(0).ToString(), f.txtPrm.Text)
        Assert.True(Val(f.txtYlyTotal.Text) > tabular(0))
        Assert.True(Val(f.txtMat.Text) > 500000)

        f.Button2.PerformClick()

        ' Show builds the year-by-year cash flow (ages 30 to 51) that the presentation copies and prints.
        Dim g As GeneratePresentationSinglePlan = Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentationSinglePlan
        Assert.True(f.DataGridView1.Rows.Count >= 22)
        Assert.Equal(f.DataGridView1.Rows.Count, g.DataGridView1.Rows.Count)
        Assert.True(Pages(pdf) >= 2)

        ' Plan 835's maturity: NAV 10.5 grows 5 % a year for the term of 2 (11.025, 11.57625), so 12000 yearly
        ' with SA 100000 gives 12000 x 2 / 10 x 11.57625 + 100000.
        Pick(f.CbMode, "Yearly")
        f.txtPrm.Text = "12000"
        f.txtSA.Text = "100000"
        Assert.Equal("127783", Invoke(f, "MatCal835", "10.5", "5", 2))
    End Sub

    <Fact>
    Public Sub SelfMixPlan_AddedPlansAreTotalledAndShowWritesTheCombinedPresentation()
        Dim pdf As String = Output("MixPlan.pdf")
        Dim f As NewSelfMixPlan = Perfect_Agent_Plus.My.MyProject.Forms.NewSelfMixPlan
        f.Show()
        f.txtNane.Text = "RAVI"
        f.txtAge.Text = "30"
        Pick(f.CbPlan, "914")
        Pick(f.CbTerm, "21")
        f.txtSA.Text = "500000"
        f.Button4.PerformClick()
        Dim first As Integer = Val(f.txtYlyTotal.Text)
        f.Button10.PerformClick()
        Pick(f.CbPlan, "936")
        f.txtSA.Text = "300000"
        f.Button4.PerformClick()
        Dim second As Integer = Val(f.txtYlyTotal.Text)
        f.Button10.PerformClick()

        Assert.Equal({"914", "936"}, f.DVPlan.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
        Assert.True(first > 0 AndAlso second > 0)
        Assert.Equal("800000", f.txtTSA.Text)
        Assert.Equal((first + second).ToString(), f.txtTY.Text)

        f.Button2.PerformClick()

        ' The combined summary has one row an age from 30 to the last maturity (51), then the total.
        Assert.Equal(23, f.DataGridView2.Rows.Count)
        Assert.Equal(30, CInt(f.DataGridView2.Rows(0).Cells(1).Value))
        Assert.Equal("Total", f.DataGridView2.Rows(22).Cells(0).Value)
        Assert.True(Pages(pdf) >= 2)

        ' Plan 835's maturity: NAV 10.5 grows 5 % a year for the term of 2 (11.025, 11.57625), so 12000 yearly
        ' with SA 100000 gives 12000 x 2 / 10 x 11.57625 + 100000.
        Pick(f.CbMode, "Yearly")
        f.txtPrm.Text = "12000"
        f.txtSA.Text = "100000"
        Assert.Equal("127783", Invoke(f, "MatCal835", "10.5", "5", 2))

        ' Plan 922, which the list offers, gets its terms, premium term and premium.
        Pick(f.CbPlan, "922") : Pick(f.CbTerm, "25")
        f.txtSA.Text = "1000000" : f.Button4.PerformClick()
        Assert.Equal({"25", "3540"}, {f.CbPPT.Text, f.txtPrm.Text})
    End Sub

    <Fact>
    Public Sub JeevanShanti850_PurchasePriceCarriesTheTaxAndShowWritesThePresentation()
        Dim pdf As String = Output("SglPlan.pdf")
        Dim f As P850 = Perfect_Agent_Plus.My.MyProject.Forms.P850
        f.Show()
        f.GDComboAgencyCode.Text = "C2-AG"
        f.txtNane.Text = "RAVI"
        f.txtAge.Text = "60"
        f.txtSA.Text = "1000000"

        f.Button4.PerformClick()

        ' The purchase price is the amount plus 1.8 %; the annuity instalments come from the rate look-up.
        Assert.Equal("1018000", f.txtPrem.Text)
        Assert.NotEqual("", f.txtMP.Text)

        f.Button2.PerformClick()

        ' The cash flow runs from 60 to 100, the price paid in the first year.
        Assert.Equal(41, f.DataGridView1.Rows.Count)
        Assert.Equal(1018000, CInt(f.DataGridView1.Rows(0).Cells(4).Value))
        Assert.True(Pages(pdf) >= 2)

        ' Under 5 lakh the monthly rate takes no rebate, whatever a larger price before it left.
        f.txtSA.Text = "6000000"
        f.Button4.PerformClick()
        f.txtSA.Text = "400000"
        f.Button4.PerformClick()
        Assert.Equal(CInt(Math.Round(P850.mtbp * 400 / 12)).ToString(), f.txtMP.Text)
    End Sub

    <Fact>
    Public Sub JeevanAkshay189_CalculatesThePensionCashFlowOnceAndSavesThePresentation()
        Dim pdf As String = Output(IO.Path.Combine(IO.Path.GetTempPath(), "C2_JeevanAkshay.pdf"))
        Dim f As seltavex189 = Perfect_Agent_Plus.My.MyProject.Forms.seltavex189
        f.Show()
        f.txtName1.Text = "RAVI"
        f.txtAge1.Text = "60"
        f.txtSP1.Text = "600000"
        f.ComboAnnuityType1.SelectedIndex = 0
        f.ComboPensionMode1.Text = "Yly"

        f.btnCal141.PerformClick()
        ' A second calculation replaces the cash flow of the first.
        f.btnCal141.PerformClick()

        ' The yearly pension is the price times the rate per thousand.
        Assert.Equal(Math.Round(600000 * Val(f.txtYlyPenRate1.Text) / 1000), Val(f.txtPen1.Text))
        ' One row a year of age 60 to 100 (and the grid's two blank rows): the price first, then the pension.
        Assert.Equal(43, f.D121.Rows.Count)
        Assert.Equal(600000, CDbl(f.D121.Rows(0).Cells(3).Value))
        Assert.Equal(Val(f.txtPen1.Text), CDbl(f.D121.Rows(1).Cells(4).Value))
        Assert.Equal(100, CInt(f.D121.Rows(40).Cells(1).Value))

        Assert.Equal({"File Has Been Successfully Saved..."}, SavingAs(pdf, Sub() f.btnSaveAndshow1.PerformClick()).ToArray())
        Assert.True(Pages(pdf) >= 2)

        ' A blank agency code, which matches no agency, still gives the pension and cash flow of a new price.
        f.GDComboAgencyCode.Text = ""
        f.txtSP1.Text = "300000"
        f.btnCal141.PerformClick()
        Assert.Equal(300000, CDbl(f.D121.Rows(0).Cells(3).Value))
        Assert.Equal(Math.Round(300000 * Val(f.txtYlyPenRate1.Text) / 1000), CDbl(f.D121.Rows(1).Cells(4).Value))
    End Sub

    <Fact>
    Public Sub JeevanKiran814_BuysTheBudgetAndATenYearsLongerPolicyAndSavesThePresentation()
        Dim pdf As String = Output(IO.Path.Combine(IO.Path.GetTempPath(), "C2_So814.pdf"))
        Dim f As So814 = Perfect_Agent_Plus.My.MyProject.Forms.So814
        f.Show()
        f.GDComboAgencyCode.Text = "C2-AG"
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        Invoke(f, "txtAge_Leave", f, EventArgs.Empty)
        f.txtYlyPrmBudget.Text = "100000"

        f.Button2.PerformClick()

        ' From age 42: a 12-year policy and a 22-year one, then the total row.
        Assert.Equal("42", f.txtFromAge.Text)
        Assert.Equal(3, f.DataGridView3.Rows.Count)
        Assert.Equal({"12", "22"}, {CStr(f.DataGridView3.Rows(0).Cells(1).Value), CStr(f.DataGridView3.Rows(1).Cells(1).Value)})
        Assert.True(Val(f.DataGridView3.Rows(0).Cells(8).Value) > 0)
        Assert.True(f.DataGridView2.Rows.Count > 20)

        Assert.Equal({"File Has Been Successfully Saved..."}, SavingAs(pdf, Sub() f.Button1.PerformClick()).ToArray())
        Assert.True(Pages(pdf) >= 2)
        ' The entry age, and every year of the cash flow to the last, by its year and age.
        Dim last As DataGridViewRow = f.DataGridView2.Rows(f.DataGridView2.Rows.Count - 1)
        Dim text As String = PdfText(pdf)
        Assert.Matches("Age\s+30\s", text)
        Assert.Matches("(?m)^\s*" & CStr(last.Cells(0).Value) & "\s+" & CStr(last.Cells(1).Value) & "\s", text)
        ' The 12-year policy's maturity, with the bonus of the 914 rows (38 a thousand a year), is paid from age 42 in ten yearly instalments of 128.18 a thousand.
        Dim sa As Double = Val(f.DataGridView3.Rows(0).Cells(6).Value)
        Assert.Equal(42, CInt(f.DataGridView2.Rows(12).Cells(1).Value))
        Assert.Equal(Math.Round((sa + sa * 38 * 12 / 1000) * 128.18 / 1000), CDbl(f.DataGridView2.Rows(12).Cells(9).Value))
    End Sub

    <Fact>
    Public Sub LongLifePension814815_BuysOnePolicyPerAgeAndWritesThePresentation()
        Dim pdf As String = Output("PN814815.pdf")
        Dim f As SO814815 = Perfect_Agent_Plus.My.MyProject.Forms.SO814815
        f.Show()
        f.GDComboAgencyCode.Text = "C2-AG"
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        Invoke(f, "txtAge_Leave", f, EventArgs.Empty)
        f.txtYlyPrmBudget.Text = "100000"

        f.Button2.PerformClick()

        ' Plan 814 terms 12 to 35 that mature by 75: one policy for each age 42 to 65, then the total row.
        Assert.Equal("42", f.txtFromAge.Text)
        Assert.Equal("65", f.txtToAge.Text)
        Assert.Equal(25, f.DataGridView3.Rows.Count)
        Assert.Equal("12", CStr(f.DataGridView3.Rows(0).Cells(1).Value))
        Assert.Equal("35", CStr(f.DataGridView3.Rows(23).Cells(1).Value))
        Assert.True(Val(f.DataGridView3.Rows(0).Cells(8).Value) > 0)
        Assert.True(Pages(pdf) >= 5)
        Dim text As String = PdfText(pdf)
        Assert.Contains("when you attain 42 years of age in the year " & CStr(f.DataGridView6.Rows(0).Cells(0).Value), text)
        ' The income at 54 is the 24-year policy's sum assured, the bonus of the 914 rows (48 a thousand a year) and its final addition.
        Dim sa As Double = Val(f.DataGridView3.Rows(12).Cells(6).Value)
        Dim fab As Double = Val(f.DataGridView3.Rows(12).Cells(14).Value)
        Assert.Matches("814 / 24 / 24\s+" & sa & "\s+" & fab & "\s+48\s", text)
        Assert.Matches("(?m)^\s*\d+\s+54\s.*\s" & (sa + sa * 48 * 24 / 1000 + sa * fab / 1000) & "\s", text)

        ' A settlement option longer than the ages leave room for is refused, not a crash.
        f.txtSO.Text = "30"
        Assert.Equal({"Please Enter Valid Age Min And Max Age "}, Answering(Sub() f.Button2.PerformClick()).ToArray())
    End Sub

    <Fact>
    Public Sub Retirement815_ShowPresentation_BuysOnePolicyPerMaturityAgeAndWritesThePdf()
        Dim pdf As String = Output("PN815.pdf")
        Dim f As Pen815 = Perfect_Agent_Plus.My.MyProject.Forms.Pen815
        f.Show()
        f.GDComboAgencyCode.Text = "C2-AG"
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        f.txtYlyPrmBudget.Text = "100000"
        Invoke(f, "txtAge_Leave", f, EventArgs.Empty)
        ' Plan 815 terms 15 to 35 that mature by 75: maturity ages 45 to 65.
        Assert.Equal("45", f.txtFromAge.Text)
        Assert.Equal("65", f.txtToAge.Text)
        f.txtToAge.Text = "48"

        f.Button2.PerformClick()

        ' One policy for each maturity age 45 to 48, then the total row.
        Assert.Equal(5, f.DataGridView3.Rows.Count)
        Assert.Equal("15", CStr(f.DataGridView3.Rows(0).Cells(1).Value))
        Assert.Equal("18", CStr(f.DataGridView3.Rows(3).Cells(1).Value))
        Assert.True(Val(f.DataGridView2.Rows(0).Cells(4).Value) > 0)
        Assert.True(Pages(pdf) >= 5)
        Dim text As String = PdfText(pdf)
        Assert.Contains("when you attain 45 years of age in the year " & CStr(f.DataGridView6.Rows(0).Cells(0).Value), text)
        ' The income at 45 is the 15-year policy's sum assured, the bonus of the 915 rows (41 a thousand a year) and the final addition (10 a thousand).
        Dim sa As Double = Val(f.DataGridView3.Rows(0).Cells(6).Value)
        Assert.Matches("815/15/15\s+" & sa & "\s+10\s+41\s", text)
        Assert.Matches("(?m)^\s*\d+\s+45\s.*\s" & (sa + sa * 41 * 15 / 1000 + sa * 10 / 1000) & "\s", text)

        ' The desired income grows 5 % a year from 45 on, across the page break after age 89 (row 45).
        f.txtinflationrate.Text = "5.00"
        f.Button2.PerformClick()
        text = PdfText(pdf)
        Dim inc As Integer = 100000
        For age As Integer = 45 To 90
            inc = inc + inc * 5 / 100
            If age >= 89 Then Assert.Matches("(?m)^\s*\d+\s+" & age & "\s.*\s" & inc & "\s", text)
        Next
    End Sub

    <Fact>
    Public Sub ChildFuture815_PricesEachNeededAmountAndShowWritesThePresentation()
        Dim pdf As String = Output("CF815.pdf")
        Dim f As ChildPlan815 = Perfect_Agent_Plus.My.MyProject.Forms.ChildPlan815
        f.Show()
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        ' The child's age lists the child's ages at the terms 15 to 35; the amounts are typed into the grid.
        f.txtAgeC.Text = "5"
        Assert.Equal(21, f.DGchild.Rows.Count)
        f.DGchild.Rows(3).Cells(11).Value = "500000"
        f.DGchild.Rows(5).Cells(11).Value = "800000"

        f.Button1.PerformClick()

        ' One 815 policy for each amount, terms 18 and 20, with its premium; then the total row.
        Assert.Equal(3, f.DVPlan.Rows.Count)
        Assert.Equal({18, 20}, {CInt(f.DVPlan.Rows(0).Cells(2).Value), CInt(f.DVPlan.Rows(1).Cells(2).Value)})
        Assert.True(Val(f.DVPlan.Rows(0).Cells(7).Value) > 0 AndAlso Val(f.DVPlan.Rows(1).Cells(7).Value) > 0)
        Assert.Equal(Val(f.DVPlan.Rows(0).Cells(6).Value) + Val(f.DVPlan.Rows(1).Cells(6).Value), Val(f.DVPlan.Rows(2).Cells(6).Value))
        Assert.Equal("Total", f.DataGridView2.Rows(f.DataGridView2.Rows.Count - 1).Cells(0).Value)

        f.Button2.PerformClick()

        Assert.True(Pages(pdf) >= 3)
        ' Each policy matures in the presentation at the form's own maturity, its bonus included.
        Assert.Contains(AllCal.IC(CStr(f.DGchild.Rows(3).Cells(6).Value)), PdfText(pdf))
        Assert.Contains(AllCal.IC(CStr(f.DGchild.Rows(5).Cells(6).Value)), PdfText(pdf))
    End Sub

    <Fact>
    Public Sub ChildEducation814_PricesEachNeededAmountWithPlan814AndShowWritesCF814()
        Dim pdf As String = Output("CF814.pdf")
        Dim f As ChildPlan814 = Perfect_Agent_Plus.My.MyProject.Forms.ChildPlan814
        f.Show()
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        ' Plan 814's terms run from 12 to 35: the child's ages 17 to 40.
        f.txtAgeC.Text = "5"
        Assert.Equal(24, f.DGchild.Rows.Count)
        f.DGchild.Rows(0).Cells(11).Value = "500000"
        f.DGchild.Rows(3).Cells(11).Value = "800000"

        f.Button1.PerformClick()

        ' One 814 policy for each amount, terms 12 and 15, then the total row; the cash flow pays the maturities the form shows.
        Assert.Equal({"814", "814", "Total"}, f.DVPlan.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
        Assert.Equal({12, 15}, {CInt(f.DVPlan.Rows(0).Cells(2).Value), CInt(f.DVPlan.Rows(1).Cells(2).Value)})
        Dim received As Double = Val(f.DataGridView2.Rows(f.DataGridView2.Rows.Count - 1).Cells(10).Value)
        Assert.Equal(Val(f.DGchild.Rows(0).Cells(6).Value) + Val(f.DGchild.Rows(3).Cells(6).Value), received)

        f.Button2.PerformClick()

        Dim text As String = PdfText(pdf)
        Assert.Contains("914-New Endowment", text)
        Assert.Contains("Total Amount Received : " & AllCal.IC(received.ToString()), text)
        ' The quotation is stored and listed under CP814.
        Assert.Equal({"Quotation Saved successfully.."}, Answering(Sub() f.Button3.PerformClick()).ToArray())
        Assert.Equal({"CP814", "CP814"}, Query("select QPID from NewQuotations where QTCode=?", f.QID.Text).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        f.Button6.PerformClick()
        Assert.Contains(f.QID.Text, f.OldQT.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
    End Sub

    <Fact>
    Public Sub MoneyBackWithPension820_BuysThePensionWithTheMaturityAndShowWritesThePresentation()
        Dim pdf As String = Output("MBP820.pdf")
        Dim f As MoneyBackWithPension820 = Perfect_Agent_Plus.My.MyProject.Forms.MoneyBackWithPension820
        f.Show()
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        f.txtSA.Text = "200000"

        f.Button1.PerformClick()

        ' The money-back plan at its tabular premium, then a 189 pension bought at 50 with its maturity.
        Dim mb() As Double = AllCal.calMt(920, 30, 20, 15, 200000, 40, "NO", 0, "No", 0, "No")
        Assert.True(mb(0) > 0)
        Assert.Equal(mb(0), CDbl(f.DVPlan.Rows(0).Cells(7).Value))
        Assert.Equal(Math.Round(Math.Round(mb(7)) * 0.9661835749), Val(f.DVPlan.Rows(1).Cells(6).Value))
        Assert.Equal(Mid(f.DOC.Text, 1, 6) & (f.DOC.Value.Year + 20).ToString(), f.DVPlan.Rows(1).Cells(4).Value)
        ' The pension runs from 50 to 100, its years counted from the pension's start.
        Assert.Equal(51, f.DataGridView1Pen.Rows.Count)
        Assert.Equal(f.DOC.Value.Year + 20, CInt(f.DataGridView1Pen.Rows(0).Cells(0).Value))
        ' The risk cover is 1.25 times the sum assured plus the bonus so far, 39 a thousand a year at term 20: 2,89,000 in year 5.
        Assert.Equal(250000 + 39 * 200 * 5, CDbl(f.DataGridView2.Rows(4).Cells(2).Value))
        ' The pension starts the year after, at 51.
        Assert.Equal(Mid(f.DOC.Text, 1, 6) & (f.DOC.Value.Year + 21).ToString(), f.txtPYear.Text)

        f.Button2.PerformClick()

        Assert.True(Pages(pdf) >= 3)
        Assert.Matches("(?m)^\s*" & (f.DOC.Value.Year + 4) & "\s+34\s+2,89,000\s", PdfText(pdf))
        Dim cover As String = TextOf(PdfSharp.Pdf.Content.ContentReader.ReadContent(PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages(0)))
        Assert.Contains("Money Back With Pension", cover)
    End Sub

    <Fact>
    Public Sub MoneyBackWithPension821_ShowWritesThePensionYearsAndSaveStoresTheQuotation()
        Dim pdf As String = Output("MBP821.pdf")
        Dim f As MoneyBackWithPension821 = Perfect_Agent_Plus.My.MyProject.Forms.MoneyBackWithPension821
        f.Show()
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "30"
        f.txtSA.Text = "200000"

        f.Button1.PerformClick()
        f.Button2.PerformClick()

        ' The pension is bought when the 25-year plan matures, at 55; its second year is 56.
        Dim start As Integer = f.DOC.Value.Year + 25
        Assert.Equal(start, CInt(f.DataGridView1Pen.Rows(0).Cells(0).Value))
        Dim text As String = PdfText(pdf)
        Assert.Matches("(?m)^\s*" & (start + 1) & "\s+56\s", text)
        ' The risk cover grows by the bonus, 44 a thousand a year at term 25: 2,50,000 + 8,800 in year 1.
        Assert.Matches("(?m)^\s*" & f.DOC.Value.Year & "\s+30\s+2,58,800\s", text)
        Assert.Equal(Mid(f.DOC.Text, 1, 6) & (start + 1).ToString(), f.txtPYear.Text)
        Assert.Equal({"Quotation Saved successfully.."}, Answering(Sub() f.Button3.PerformClick()).ToArray())
        Assert.Equal({"821", "189"}, Query("select Plan from NewQuotations where QTCode=?", f.QID.Text).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub HigherRiskCover_SplitsTheCoverWith822AndShowWritesThePresentation()
        Dim pdf As String = Output("HRC.pdf")
        Dim f As HigherRiskCover = Perfect_Agent_Plus.My.MyProject.Forms.HigherRiskCover
        f.Show()
        f.txtName.Text = "RAVI"

        ' The age lists the plans; the first plan, term and total cover are chosen and priced at once.
        f.txtAge.Text = "30"

        Assert.Equal("814", Mid(f.CbPlan.Text, 1, 3))
        Assert.Equal({"700000", "100000", "600000"}, {f.txtHrSA.Text, f.txtSAONE.Text, f.txtSA822.Text})
        Assert.Equal(AllCal.calMt(914, 30, 12, 12, 100000, 40, "NO", 0, "No", 0, "No")(0), CDbl(f.DVPlan.Rows(0).Cells(7).Value))
        Assert.Equal(AllCal.Pre_Cal(922, 30, 12, 12, 600000)(0), CDbl(f.DVPlan.Rows(1).Cells(7).Value))
        Assert.True(CDbl(f.DVPlan.Rows(0).Cells(7).Value) > 0 AndAlso CDbl(f.DVPlan.Rows(1).Cells(7).Value) > 0)
        Assert.True(Val(f.txtMat.Text) > 100000)
        ' The Total row's daily premium is the sum of the two plans' daily premiums.
        Assert.Equal(Val(f.DVPlan.Rows(0).Cells(19).Value) + Val(f.DVPlan.Rows(1).Cells(19).Value), CDbl(f.DVPlan.Rows(2).Cells(19).Value))

        f.Button2.PerformClick()

        Assert.True(f.DataGridView2.Rows.Count > 12)
        Assert.True(Pages(pdf) >= 2)
        ' The maturity the form shows, its bonus included, is what the presentation says is received.
        Assert.Contains("Total Amount Received : " & AllCal.IC(f.txtMat.Text), PdfText(pdf))
    End Sub

    <Fact>
    Public Sub ChildEducationNeeds_SizesPlan90PoliciesAndComposesTheMixPresentation()
        Dim pdf As String = Output(IO.Path.Combine(IO.Path.GetTempPath(), "C2_ChildEducation.pdf"))
        ' Plan 90's tabular rates are a table the user fills (TPrates): here 1200 / term per thousand at age 35.
        Execute("delete from TPrates where PlanNo=90")
        For term As Integer = 10 To 20
            Execute("insert into TPrates (Age, PlanNo, PremTerm, Rate, Term) values (?,?,?,?,?)", 35, 90, term, 1200 / term, term)
        Next
        Dim f As GS06 = Perfect_Agent_Plus.My.MyProject.Forms.GS06
        f.Show()
        f.txtName.Text = "RAVI"
        f.txtAge.Text = "35"
        f.txtChildName.Text = "ANU"
        f.txtChildAge.Text = "5"
        f.txtFromAge.Text = "18"
        f.txtToAge.Text = "22"
        f.txtYlyCashReqd.Text = "200000"
        f.txtInflationRate.Text = "5"

        f.btnFillCashFlowSheet.PerformClick()

        ' A row an age from 18 (the grid's last row is its new-record row): the amount needed grows 5 % a year,
        ' rounded down to 5000.
        Dim ages = f.DVG1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Val(r.Cells(0).Value) > 0).ToList()
        Assert.Equal({200000, 210000, 220000, 230000}, ages.Take(4).Select(Function(r) CInt(Val(r.Cells(1).Value))).ToArray())

        Invoke(f, "btnCalSA_Click", f.btnCalSA, EventArgs.Empty)

        ' Each age gets a plan-90 policy of term (age - 5), its cover a multiple of 5000, and its premium.
        For Each r As DataGridViewRow In ages
            Assert.Equal(CInt(r.Cells(0).Value) - 5, CInt(r.Cells(10).Value))
            Assert.Equal(0, CInt(r.Cells(2).Value) Mod 5000)
            Assert.True(Val(r.Cells(6).Value) > 0)
        Next
        Assert.EndsWith("%", f.txtIrr.Text)
        Dim mix As MixPresentation = Perfect_Agent_Plus.My.MyProject.Forms.MixPresentation
        Assert.Equal(f.DVG1.Rows.Count + 1, mix.PlanSummary.Rows.Count)

        Assert.Equal({"File Has Been Successfully Saved..."}, SavingAs(pdf, Sub() mix.btnCompose.PerformClick()).ToArray())
        Assert.True(Pages(pdf) >= 2)
    End Sub

    <Fact>
    Public Sub ChildEducationNeeds_CalAgeWorksFromABirthDateAndBackDatesTodayForATypedAge()
        Dim f As GS06 = Perfect_Agent_Plus.My.MyProject.Forms.GS06
        f.Show()
        f.ComboDD.Text = "10" : f.ComboMM.Text = "10" : f.ComboYYYY.Text = "2024"
        ' An age typed over a real birth date: the date stays and the age is worked out from it.
        Module3.q.ageEnteredBit = True
        f.txtAge.Text = "30"
        f.txtDOB.Value = New Date(1980, 3, 15)
        f.btnCalAge.PerformClick()
        Assert.Equal({"15/03/1980", "45"}, {f.txtDOB.Text, f.txtAge.Text})
        ' The age typed while the date still shows today: the age stays and the date goes back by it.
        Module3.q.ageEnteredBit = True
        f.txtAge.Text = "30"
        f.txtDOB.Value = Today
        f.btnCalAge.PerformClick()
        Assert.Equal({Today.ToString("dd/MM/") & (Today.Year - 30), "30"}, {f.txtDOB.Text, f.txtAge.Text})
    End Sub

    <Fact>
    Public Sub JeevanArogya_AddsTheFamilyAndComposesThePresentation()
        Dim pdf As String = Output(IO.Path.Combine(IO.Path.GetTempPath(), "C2_Arogya.pdf"))
        Dim f As Jeevan_Aarogya = Perfect_Agent_Plus.My.MyProject.Forms.Jeevan_Aarogya
        f.Show()
        f.txtName_PI.Text = "RAVI"
        f.txtAGE_PI.Text = "35"

        f.btnAdd.PerformClick()

        ' The principal insured, then the total row.
        Assert.Equal(2, f.DV_Add.Rows.Count)
        Assert.Equal("Principal Insured", f.DV_Add.Rows(0).Cells(1).Value)
        f.ComboFamilyDesig.SelectedItem = "Son"
        f.txtName_PI.Text = "ANU"
        f.txtAGE_PI.Text = "17"
        f.btnAdd.PerformClick()

        f.btnReport.PerformClick()

        ' A son of 17 is covered to 25: each of his nine years is listed once.
        Dim son = f.D1.Rows.Cast(Of DataGridViewRow)().SkipWhile(Function(r) CStr(r.Cells(5).Value) <> "Son").Skip(1)
        Assert.Equal(Enumerable.Range(17, 9), son.TakeWhile(Function(r) CStr(r.Cells(0).Value) <> "").Select(Function(r) CInt(r.Cells(1).Value)))

        ' The cash flow of the member from age 35 and from this year, year by year.
        Assert.True(f.D1.Rows.Count > 10)
        Assert.Equal(35, CInt(f.D1.Rows(1).Cells(1).Value))
        Assert.Equal(Today.Year, CInt(f.D1.Rows(1).Cells(0).Value))
        Dim a As ArogyaPresentation = Perfect_Agent_Plus.My.MyProject.Forms.ArogyaPresentation
        Assert.Equal({"File Has Been Successfully Saved..."}, SavingAs(pdf, Sub() a.btnCompose.PerformClick()).ToArray())
        Assert.True(Pages(pdf) >= 2)
    End Sub

    <Fact>
    Public Sub DiscontinuedPlan178_LoyaltyUnticked_LeavesTheLoyaltyOutOfTheDeathPayment()
        Dim f As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
        f.Show()
        f.txtPlanCode.Text = "178"
        f.txtNBD.Text = "30"
        For Each c In {Tuple.Create(f.ComboPolTerm, "10"), Tuple.Create(f.ComboPPT, "10"), Tuple.Create(f.ComboMode, "Yearly")}
            If Not c.Item1.Items.Contains(c.Item2) Then c.Item1.Items.Add(c.Item2)
            c.Item1.SelectedItem = c.Item2
        Next
        f.RadioSA.Checked = True
        f.txtSA.Text = "100000"
        ' A loyalty rate of 50 a thousand is typed, but the Loyalty box is left unticked.
        f.txtLArate.Text = "50"
        f.cbLA.Checked = False

        f.btnCalculate.PerformClick()

        Assert.Equal("100000", f.txtPaymentOnDeath.Text)
        ' Ticked, the 5000 loyalty on 100000 is paid on death too.
        f.cbLA.Checked = True
        f.btnCalculate.PerformClick()
        Assert.Equal("105000", f.txtPaymentOnDeath.Text)
    End Sub

End Class
