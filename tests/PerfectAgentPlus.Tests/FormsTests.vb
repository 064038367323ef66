Imports System.Globalization
Imports System.Reflection
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Perfect_Agent_Plus

''' <summary>
''' The forms that work on data (sub-agent master, bonus-rate setting, off-line
''' FUP update, existing inputs, presentations made, VPBY 828, the customer list, the loyalty-addition,
''' dating-back and risk-cover listings, the logo) and the premium calendar (PolicyCalender), each
''' driven through its own handlers on the PerfectNDB.mdb laid beside the program. The tables, files,
''' globals and default form instances the tests touch are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class FormsTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"NewSubAgentMaster", "NewBonusRate", "NewPolicyMaster", "inputtoPresentation",
        "customernameandaddress", "LAtable", "DatingBackIntTable", "CashFlowSheet", "NewImageLocations", "AgencyMaster", "NewFamilyMaster"}
    Private ReadOnly saved As New Dictionary(Of String, DataTable)
    Private ReadOnly savedCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly savedInput() As Object = {m.CSRNO, m.PSRNo1, m.PSRNo2, Common.saveFileName}
    Private ReadOnly forms As New List(Of Form)
    Private ReadOnly files As New Dictionary(Of String, Byte())
    Private ReadOnly folders As New List(Of String)

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        For Each t As String In Tables
            saved(t) = Query("select * from " & t)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In forms
            If Not f.IsDisposed Then f.Close()
        Next
        With Perfect_Agent_Plus.My.MyProject.Forms
            .Form2x = Nothing
            .Mainpr = Nothing
            .BDI = Nothing
            .GeneratePresentationAllReport = Nothing
        End With
        For Each file In files
            If file.Value IsNot Nothing Then
                System.IO.File.WriteAllBytes(file.Key, file.Value)
            ElseIf System.IO.File.Exists(file.Key) Then
                System.IO.File.Delete(file.Key)
            End If
        Next
        For Each folder As String In folders
            If System.IO.Directory.Exists(folder) Then System.IO.Directory.Delete(folder, True)
        Next
        For Each t As String In Tables
            Restore(t, saved(t))
        Next
        m.CSRNO = savedInput(0) : m.PSRNo1 = savedInput(1) : m.PSRNo2 = savedInput(2) : Common.saveFileName = savedInput(3)
        Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    <Fact>
    Public Sub SubAgent_SaveAddsTheSubAgentUnderTheNextCode()
        Dim f = Shown(New SubAgent())
        Dim code As String = f.txtCode.Text
        Assert.StartsWith("SA", code)
        f.txtName.Text = "T2 Sub Agent"
        f.txtMobile.Text = "9800000000"

        Dim said = Answering(Sub() f.btnSave.PerformClick())

        Assert.Contains("Record Saved", said)
        Dim rows = Query("select SAName, SAMob from NewSubAgentMaster where SACode=?", code)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("9800000000", rows.Rows(0)("SAMob"))
        Assert.NotEqual(code, f.txtCode.Text)
    End Sub

    <Fact>
    Public Sub CBonusRate_SavesTheEditedNewRate()
        Dim f = Shown(New CBonusRate())
        Dim grid = f.DataGridView1
        Assert.True(grid.Rows.Count >= 22)
        Dim code As String = CStr(grid(0, 0).Value)
        grid(5, 0).Value = "77"

        Dim said = Answering(Sub() f.btnSave.PerformClick())

        Assert.Contains("Bonus Rates Saved.", said)
        Assert.Equal("77", CStr(Query("select newrate from NewBonusRate where bcode=?", code).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub OLFUPUpdate_MovesTheFupOnePremiumPeriodOn()
        Dim f = Shown(New OLFUPUpdate())
        Execute("insert into NewPolicyMaster (PolicyNumber, AgencyCode, CusName, PlanCode, Mode, Premium, FUP) values (?,?,?,?,?,?,?)",
                "T2FUP001", f.GDComboAgencyCode.Text, "T2 Holder", "914", "Qly", 2500, "15/01/2024")
        f.txtPolicy.Text = "T2FUP"
        f.btnSearch.PerformClick()
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("15/04/2024", f.txtNewFUP.Text)

        Dim said = Answering(Sub() f.btnUpdate.PerformClick())

        Assert.Contains("F.U.P. Updated.", said)
        Dim row = Query("select FUP, FUPupdateDate from NewPolicyMaster where PolicyNumber='T2FUP001'").Rows(0)
        Assert.Equal("15/04/2024", row("FUP"))
        Assert.Equal(Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), row("FUPupdateDate"))
    End Sub

    <Fact>
    Public Sub Search_ListsSavedInputsByNameAndLoadsThePickedOneIntoMainpr()
        Execute("insert into inputtoPresentation (CSRNo, PSRNo1, PSRNo2, NameTitle, Name, PlanCode, PolicyTerm, PremiumTerm, BaseSumAssured, EntryAge) values (?,?,?,?,?,?,?,?,?,?)",
                99901, "1", "0", "Mr.", "T2 Search Person", "14", 20, 20, 100000, 30)
        Dim f = Shown(New Search())
        f.txtName.Text = "T2 Sea"
        Invoke(f, "txtName_KeyUp", f.txtName, New KeyEventArgs(Keys.A))
        Assert.Equal(1, f.DataGridView1.Rows.Count)

        Invoke(f, "DataGridView1_CellDoubleClick", f.DataGridView1, New DataGridViewCellEventArgs(3, 0))

        Dim main As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
        Assert.Equal("T2 Search Person", main.txtLA.Text)
        Assert.Equal("14", main.txtPlanCode.Text)
        Assert.Equal(99901, m.CSRNO)
    End Sub

    <Fact>
    Public Sub PresentationsMade_ListsEveryInputForGeneratePresentation()
        Execute("insert into inputtoPresentation (CSRNo, PSRNo1, PSRNo2, Name, PlanCode, PolicyTerm, BaseSumAssured) values (?,?,?,?,?,?,?)",
                99902, "1", "0", "T2 Made", "14", 20, 100000)
        Dim f = Shown(New PresentationsMade())
        ' GeneratePresentation reads rows 0 .. RowCount - 3: every input, without the blank row.
        Dim names As New List(Of String)
        For k As Integer = 0 To f.DVto.RowCount - 3
            names.Add(CStr(f.DVto.Item(0, k).Value) & "/" & CStr(f.DVto.Item(4, k).Value))
        Next
        Assert.Contains("T2 Made/99902", names)
        Assert.Equal(Query("select count(*) from inputtoPresentation").Rows(0)(0), CLng(names.Count))
    End Sub

    <Fact>
    Public Sub Varishthbimayozna_CalculateFillsTheSheetToAge100AndThePlanRow()
        Dim f = Shown(New Varishthbimayozna())
        f.txtName.Text = "T2 Senior"
        f.txtAge.Text = "60"
        f.DOC.Text = "01/04/2024"
        f.txtPurchase.Text = "150000"
        f.ComboPenMode.Text = "Monthly"
        f.txtPension.Text = "1000"

        f.btnCalculate.PerformClick()

        Assert.Equal(41, f.DataGridView1.Rows.Count)
        Assert.Equal("2024", CStr(f.DataGridView1(0, 0).Value))
        Assert.Equal("150000", CStr(f.DataGridView1(6, 0).Value))
        Assert.Equal("12000", CStr(f.DataGridView1(9, 40).Value))
        Assert.Equal("828", CStr(f.DVPlan(0, 0).Value))
        Assert.Equal("1000", CStr(f.DVPlan(8, 0).Value))
        Assert.Equal("T2 Senior", CStr(f.DVPlan(23, 0).Value))
    End Sub

    <Fact>
    Public Sub Form2x_ShowsTheCustomerNamesAndAddresses()
        Execute("insert into customernameandaddress (CSRNameTitle, CSRName, CSRdobDD, CSRdobMM, CSRdobYYYY, CSRMobileno, CSRemailid, CSRadd, CSRno, CSRfamilycode, CSRfamilyRelation) values (?,?,?,?,?,?,?,?,?,?,?)",
                "Mr.", "T2 Customer", "5", "3", "1980", "98", "t2@example.com", "Pune", 7, "FA1", "Self")
        Dim f As Form2x = Perfect_Agent_Plus.My.MyProject.Forms.Form2x
        f.Show()
        Application.DoEvents()
        Dim found = Enumerable.Range(0, f.DGV1.RowCount).Where(Function(r) CStr(f.DGV1(1, r).Value) = "T2 Customer").ToList()
        Assert.Single(found)
        Assert.Equal("5/3/1980", CStr(f.DGV1(2, found(0)).Value))
        Assert.Equal("FA1", CStr(f.DGV1(7, found(0)).Value))
    End Sub

    <Fact>
    Public Sub LAexp_ListsTheLoyaltyAdditionsOfPlan809Only()
        Execute("insert into LAtable (plan, duration, MorD, LA) values (809, 99, 'M', 123)")
        Execute("insert into LAtable (plan, duration, MorD, LA) values (810, 99, 'M', 456)")
        Dim f = Shown(New LAexp())
        Dim las = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CInt(r.Cells(0).Value) = 99).Select(Function(r) CDbl(r.Cells(2).Value)).ToList()
        Assert.Equal(New List(Of Double) From {123}, las)
    End Sub

    <Fact>
    Public Sub DatingBackRules_ListsTheRulesOfThePlanShownInBDI()
        Execute("insert into DatingBackIntTable (plancode, mode, NormalNoInterestMonths, LeanMonthsWaiver, BDIrate) values ('T21', 'R', 1, '2', 9)")
        Execute("insert into DatingBackIntTable (plancode, mode, NormalNoInterestMonths, LeanMonthsWaiver, BDIrate) values ('T22', 'R', 1, '2', 9)")
        Perfect_Agent_Plus.My.MyProject.Forms.BDI.txtPlanCode.Text = "T21"
        Dim f = Shown(New DatingBackRules())
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        Assert.Equal("T21", CStr(f.DataGridView1(0, 0).Value))
    End Sub

    <Fact>
    Public Sub CashFlowDetails_ShowsTheRiskCoverOfEachYear()
        Execute("insert into cashflowsheet (xcsrno, xYear, xAge, xplancode, xAnnualisedPremium, xNaturalRiskCover, xAccidentRiskCover, xSBMatamount) values (99903, 2099, 31, '14', 5000, 100000, 200000, 0)")
        Dim f = Shown(New CashFlowDetails())
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = 2099)
        Assert.Equal(100000.0, CDbl(row.Cells(4).Value))
        Assert.Equal(200000.0, CDbl(row.Cells(5).Value))
    End Sub

    <Fact>
    Public Sub LogoSet_SaveCopiesThePictureAndStoresItsName()
        ' The folder and the copy are named as LogoSet names them.
        Dim folder As String = Application.StartupPath & "\Images\Cover\Perfect\"
        For Each made As String In {"\Images", "\Images\Cover", "\Images\Cover\Perfect"}
            If Not System.IO.Directory.Exists(Application.StartupPath & made) Then folders.Add(Application.StartupPath & made) : Exit For
        Next
        Dim picture As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "T2Logo.png")
        Keep(picture)
        Keep(folder & "T2Logo.png")
        Using bmp As New Drawing.Bitmap(20, 10)
            bmp.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim f = Shown(New LogoSet())
        f.GetType().GetField("chosenFile", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, picture)

        Dim said = Answering(Sub() f.btnSave.PerformClick())

        Assert.Contains("Logo Saved.", said)
        Assert.Equal("T2Logo.png", Common.GetImage()(0))
        Assert.True(System.IO.File.Exists(folder & "T2Logo.png"))
    End Sub

    <Fact>
    Public Sub PolicyCalender_FamilyCalendarFillsAndSaveReportWritesThePdf()
        Keep(System.IO.Path.Combine(Application.StartupPath, "ECircular", "AllReport.pdf"))
        Execute("insert into AgencyMaster (AgencyCode, AgencyName, AgencyAdd01, AgencyStreetCol, AgencyCity, AgencyPinCode, AgencyMobileNumber, AgencyEmailId, AgencySerial) values (?,?,?,?,?,?,?,?,?)",
                "T2AG", "T2 Agent", "1 Road", "Colony", "Pune", "411001", "9800000000", "t2@example.com", 0)
        Execute("insert into NewFamilyMaster (FamilyCode, FamilyName, FamilyAdd1, FamilyMob) values (?,?,?,?)", "FAT2", "T2 Family", "1 Road", "9800000001")
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, CusFamilyCode, PlanCode, Term, PPT, DOC, FUP, SumAssured, Mode, Premium, StatusCode, AgencyCode) values (?,?,?,?,?,?,?,?,?,?,?,?,?)",
                "T2CAL001", "T2 Holder", "FAT2", "814", 20, 20, "15/08/2020", "15/08/2024", 500000, "Qly", 2500, "3", "T2AG")
        Dim f = Shown(New PolicyCalender())
        f.ComboAgencyCode.SelectedItem = "T2AG"
        f.btnShowAllPoliciesofSelectedCustomer.PerformClick()
        Dim family As Integer = f.TotalFamily.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "FAT2").Index
        Assert.Equal("1", CStr(f.TotalFamily(8, family).Value))
        f.TotalFamily.CurrentCell = f.TotalFamily(0, family)
        Invoke(f, "TotalFamily_CellClick", f.TotalFamily, New DataGridViewCellEventArgs(0, family))

        ' A quarterly policy begun in August falls due in Feb, May, Aug and Nov (month slots 9 .. 20).
        Assert.Equal(1, f.D3.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal("T2CAL001", CStr(f.D3(0, 0).Value))
        Dim premium As Integer = CInt(f.D3(7, 0).Value)
        Assert.True(premium >= 2500)
        Dim months = Enumerable.Range(9, 12).Select(Function(c) CInt(f.D3(c, 0).Value)).ToList()
        Assert.Equal({0, premium, 0, 0, premium, 0, 0, premium, 0, 0, premium, 0}, months)

        f.Button1.PerformClick()
        Application.DoEvents()

        Dim pdf As String = System.IO.Path.Combine(Application.StartupPath, "ECircular", "AllReport.pdf")
        Dim back As PdfDocument = PdfReader.Open(pdf, PdfDocumentOpenMode.Import)
        Assert.Equal(2, back.PageCount)
        Assert.Equal("Premium Calender", Common.saveFileName)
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

End Class
