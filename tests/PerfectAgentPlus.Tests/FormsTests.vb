Imports System.Globalization
Imports System.Reflection
Imports Perfect_Agent_Plus

''' <summary>
''' The forms written for issue 8 that work on data (sub-agent master, bonus-rate setting, off-line
''' FUP update, existing quotations, presentations made, VPBY 828, the customer lists, the
''' loyalty-addition, dating-back and risk-cover listings, the logo), each driven through its own
''' handlers on the PerfectNDB.mdb laid beside the program. Rows a test adds are removed again.
''' </summary>
<Collection("Forms")>
Public Class FormsTests
    Implements IDisposable

    Private Shared ReadOnly Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static
    Private ReadOnly savedCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly forms As New List(Of Form)

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In forms
            f.Close()
        Next
        Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    <Fact>
    Public Sub SubAgent_SaveAddsTheSubAgentAndDeleteRemovesIt()
        Dim f = Shown(New SubAgent())
        Dim code As String = f.txtCode.Text
        Assert.StartsWith("SA", code)
        f.txtName.Text = "H9 Sub Agent"
        f.txtMobile.Text = "9800000000"

        Dim saved = Answering(Sub() Invoke(f, "btnSave_Click", f, EventArgs.Empty))

        Assert.Contains("Record Saved", saved)
        Dim rows = Query("select SAName, SAMob from NewSubAgentMaster where SACode=?", code)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("9800000000", rows.Rows(0)("SAMob"))
        Assert.NotEqual(code, f.txtCode.Text)

        f.txtCode.Text = code
        Answering(Sub() Invoke(f, "btnDelete_Click", f, EventArgs.Empty))
        Assert.Equal(0, Query("select * from NewSubAgentMaster where SACode=?", code).Rows.Count)
    End Sub

    <Fact>
    Public Sub CBonusRate_SavesTheEditedNewRate()
        Dim f = Shown(New CBonusRate())
        Dim grid = f.DataGridView1
        Assert.True(grid.Rows.Count >= 22)
        Dim code As String = CStr(grid(0, 0).Value)
        Dim before As String = CStr(grid(5, 0).Value)
        grid(5, 0).Value = "77"
        Try
            Answering(Sub() Invoke(f, "btnSave_Click", f, EventArgs.Empty))
            Assert.Equal("77", CStr(Query("select newrate from NewBonusRate where bcode=?", code).Rows(0)(0)))
        Finally
            Common.UpdateBonus(code, before)
        End Try
    End Sub

    <Fact>
    Public Sub OLFUPUpdate_MovesTheFupOnePremiumPeriodOn()
        Dim f = Shown(New OLFUPUpdate())
        Dim agency As String = f.GDComboAgencyCode.Text
        Execute("delete from NewPolicyMaster where PolicyNumber='H9FUP001'")
        Execute("insert into NewPolicyMaster (PolicyNumber, AgencyCode, CusName, PlanCode, Mode, Premium, FUP) values (?,?,?,?,?,?,?)",
                "H9FUP001", agency, "H9 Holder", "914", "Qly", 2500, "15/01/2024")
        Try
            f.txtPolicy.Text = "H9FUP"
            Invoke(f, "btnSearch_Click", f, EventArgs.Empty)
            Assert.Equal(1, f.DataGridView1.Rows.Count)
            Invoke(f, "DataGridView1_CellClick", f.DataGridView1, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("15/04/2024", f.txtNewFUP.Text)

            Dim said = Answering(Sub() Invoke(f, "btnUpdate_Click", f, EventArgs.Empty))

            Assert.Contains("F.U.P. Updated.", said)
            Dim row = Query("select FUP, FUPupdateDate from NewPolicyMaster where PolicyNumber='H9FUP001'").Rows(0)
            Assert.Equal("15/04/2024", row("FUP"))
            Assert.Equal(Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), row("FUPupdateDate"))
        Finally
            Execute("delete from NewPolicyMaster where PolicyNumber='H9FUP001'")
        End Try
    End Sub

    <Fact>
    Public Sub OLFUPUpdate_NextFup_FollowsTheModeAndSkipsSingleAndBlankDates()
        Assert.Equal("31/01/2025", OLFUPUpdate.NextFUP("31/01/2024", "Yly"))
        Assert.Equal("31/07/2024", OLFUPUpdate.NextFUP("31/01/2024", "Half-Yearly"))
        Assert.Equal("29/02/2024", OLFUPUpdate.NextFUP("31/01/2024", "Mly"))
        Assert.Equal("", OLFUPUpdate.NextFUP("31/01/2024", "Single"))
        Assert.Equal("", OLFUPUpdate.NextFUP("00/00/0000", "Yly"))
    End Sub

    <Fact>
    Public Sub Search_ListsSavedInputsByNameAndLoadsThePickedOneIntoMainpr()
        Execute("delete from inputtoPresentation where CSRNo=99901")
        Execute("insert into inputtoPresentation (CSRNo, PSRNo1, PSRNo2, NameTitle, Name, PlanCode, PolicyTerm, PremiumTerm, BaseSumAssured, EntryAge) values (?,?,?,?,?,?,?,?,?,?)",
                99901, "1", "0", "Mr.", "H9 Search Person", "14", 20, 20, 100000, 30)
        Try
            Dim f = Shown(New Search())
            f.txtName.Text = "H9 Sea"
            Invoke(f, "txtName_KeyUp", f.txtName, New KeyEventArgs(Keys.A))
            Assert.Equal(1, f.DataGridView1.Rows.Count)

            Invoke(f, "DataGridView1_CellDoubleClick", f.DataGridView1, New DataGridViewCellEventArgs(3, 0))

            Dim main As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
            Assert.Equal("H9 Search Person", main.txtLA.Text)
            Assert.Equal("14", main.txtPlanCode.Text)
            Assert.Equal(99901, m.CSRNO)
        Finally
            Execute("delete from inputtoPresentation where CSRNo=99901")
        End Try
    End Sub

    <Fact>
    Public Sub PresentationsMade_ListsEveryInputForGeneratePresentation()
        Execute("delete from inputtoPresentation where CSRNo=99902")
        Execute("insert into inputtoPresentation (CSRNo, PSRNo1, PSRNo2, Name, PlanCode, PolicyTerm, BaseSumAssured) values (?,?,?,?,?,?,?)",
                99902, "1", "0", "H9 Made", "14", 20, 100000)
        Try
            Dim f = Shown(New PresentationsMade())
            ' GeneratePresentation reads rows 0 .. RowCount - 3: every input, without the blank row.
            Dim names As New List(Of String)
            For k As Integer = 0 To f.DVto.RowCount - 3
                names.Add(CStr(f.DVto.Item(0, k).Value) & "/" & CStr(f.DVto.Item(4, k).Value))
            Next
            Assert.Contains("H9 Made/99902", names)
            Assert.Equal(Query("select count(*) from inputtoPresentation").Rows(0)(0), CLng(names.Count))
        Finally
            Execute("delete from inputtoPresentation where CSRNo=99902")
        End Try
    End Sub

    <Fact>
    Public Sub Varishthbimayozna_CalculateFillsTheSheetToAge100AndThePlanRow()
        Dim f = Shown(New Varishthbimayozna())
        f.txtName.Text = "H9 Senior"
        f.txtAge.Text = "60"
        f.DOC.Text = "01/04/2024"
        f.txtPurchase.Text = "150000"
        f.ComboPenMode.Text = "Monthly"
        f.txtPension.Text = "1000"

        Invoke(f, "btnCalculate_Click", f, EventArgs.Empty)

        Assert.Equal(41, f.DataGridView1.Rows.Count)
        Assert.Equal("2024", CStr(f.DataGridView1(0, 0).Value))
        Assert.Equal("150000", CStr(f.DataGridView1(6, 0).Value))
        Assert.Equal("12000", CStr(f.DataGridView1(9, 40).Value))
        Assert.Equal("828", CStr(f.DVPlan(0, 0).Value))
        Assert.Equal("150000", CStr(f.DVPlan(6, 0).Value))
        Assert.Equal("1000", CStr(f.DVPlan(8, 0).Value))
        Assert.Equal("H9 Senior", CStr(f.DVPlan(23, 0).Value))
    End Sub

    <Fact>
    Public Sub Form2x_ShowsTheCustomerNamesAndAddresses()
        Execute("delete from customernameandaddress where CSRName='H9 Customer'")
        Execute("insert into customernameandaddress (CSRNameTitle, CSRName, CSRdobDD, CSRdobMM, CSRdobYYYY, CSRMobileno, CSRemailid, CSRadd, CSRno, CSRfamilycode, CSRfamilyRelation) values (?,?,?,?,?,?,?,?,?,?,?)",
                "Mr.", "H9 Customer", "5", "3", "1980", "98", "h9@example.com", "Pune", 7, "FA1", "Self")
        Try
            Dim f As Form2x = Perfect_Agent_Plus.My.MyProject.Forms.Form2x
            Shown(f)
            Dim found = Enumerable.Range(0, f.DGV1.RowCount).Where(Function(r) CStr(f.DGV1(1, r).Value) = "H9 Customer").ToList()
            Assert.Single(found)
            Assert.Equal("5/3/1980", CStr(f.DGV1(2, found(0)).Value))
            Assert.Equal("FA1", CStr(f.DGV1(7, found(0)).Value))
        Finally
            Perfect_Agent_Plus.My.MyProject.Forms.Form2x = Nothing
            Execute("delete from customernameandaddress where CSRName='H9 Customer'")
        End Try
    End Sub

    <Fact>
    Public Sub LAexp_ListsTheLoyaltyAdditionsOfPlan809Only()
        Execute("delete from LAtable where plan in (809, 810) and duration=99")
        Execute("insert into LAtable (plan, duration, MorD, LA) values (809, 99, 'M', 123)")
        Execute("insert into LAtable (plan, duration, MorD, LA) values (810, 99, 'M', 456)")
        Try
            Dim f = Shown(New LAexp())
            Dim las = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CInt(r.Cells(0).Value) = 99).Select(Function(r) CDbl(r.Cells(2).Value)).ToList()
            Assert.Equal(New List(Of Double) From {123}, las)
        Finally
            Execute("delete from LAtable where plan in (809, 810) and duration=99")
        End Try
    End Sub

    <Fact>
    Public Sub DatingBackRules_ListsTheRulesOfThePlanShownInBDI()
        Execute("delete from DatingBackIntTable where plancode in ('H91', 'H92')")
        Execute("insert into DatingBackIntTable (plancode, mode, NormalNoInterestMonths, LeanMonthsWaiver, BDIrate) values ('H91', 'R', 1, '2', 9)")
        Execute("insert into DatingBackIntTable (plancode, mode, NormalNoInterestMonths, LeanMonthsWaiver, BDIrate) values ('H92', 'R', 1, '2', 9)")
        Try
            Perfect_Agent_Plus.My.MyProject.Forms.BDI.txtPlanCode.Text = "H91"
            Dim f = Shown(New DatingBackRules())
            Assert.Equal(1, f.DataGridView1.Rows.Count)
            Assert.Equal("H91", CStr(f.DataGridView1(0, 0).Value))
        Finally
            Perfect_Agent_Plus.My.MyProject.Forms.BDI = Nothing
            Execute("delete from DatingBackIntTable where plancode in ('H91', 'H92')")
        End Try
    End Sub

    <Fact>
    Public Sub CashFlowDetails_ShowsTheRiskCoverOfEachYear()
        Execute("delete from cashflowsheet where xcsrno=99903")
        Execute("insert into cashflowsheet (xcsrno, xYear, xAge, xplancode, xAnnualisedPremium, xNaturalRiskCover, xAccidentRiskCover, xSBMatamount) values (99903, 2099, 31, '14', 5000, 100000, 200000, 0)")
        Try
            Dim f = Shown(New CashFlowDetails())
            Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = 2099)
            Assert.Equal(100000.0, CDbl(row.Cells(4).Value))
            Assert.Equal(200000.0, CDbl(row.Cells(5).Value))
        Finally
            Execute("delete from cashflowsheet where xcsrno=99903")
        End Try
    End Sub

    <Fact>
    Public Sub LogoSet_SaveCopiesThePictureAndStoresItsName()
        Dim f = Shown(New LogoSet())
        Dim before As String = Common.GetImage()(0)
        Dim picture As String = IO.Path.Combine(IO.Path.GetTempPath(), "H9Logo.png")
        Using bmp As New Drawing.Bitmap(20, 10)
            bmp.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim copy As String = Application.StartupPath & "\Images\Cover\Perfect\H9Logo.png"
        Try
            f.GetType().GetField("chosenFile", Flags).SetValue(f, picture)
            Dim said = Answering(Sub() Invoke(f, "btnSave_Click", f, EventArgs.Empty))
            Assert.Contains("Logo Saved.", said)
            Assert.Equal("H9Logo.png", Common.GetImage()(0))
            Assert.True(IO.File.Exists(copy))
        Finally
            Common.ProposalUpdate("img1", before)
            IO.File.Delete(copy)
            IO.File.Delete(picture)
        End Try
    End Sub

    ' ---- helpers ----

    Private Function Shown(Of T As Form)(ByVal f As T) As T
        forms.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Runs action and answers every message box it shows with its default button; returns the
    ''' texts of those boxes.
    ''' </summary>
    Private Shared Function Answering(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    texts.Add(If(text Is Nothing, box.Text, CStr(text.GetValue(box))))
                    box.Close()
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

    Private Shared Function NewOleDb(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(Common).Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    Private Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim da As Object = NewOleDb("OleDbDataAdapter", sql, m.strConnAgent)
        For Each v As Object In values
            da.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Shared Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cn As Object = NewOleDb("OleDbConnection", m.strConnAgent)
        cn.Open()
        Try
            Dim cmd As Object = NewOleDb("OleDbCommand", sql, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

End Class
