Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Perfect_Agent_Plus

''' <summary>
''' The online jobs: the policy update from the insurer's portal (NOPU's MPIN and OTP buttons, through the portal
''' stand-in stubs/PortalStandIn.vb and a store of the test's own) and FrmDownload's file download.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class OnlineTests
    Implements IDisposable

    Private Const Agency As String = "H3TEST01"
    Private Const PortalId As String = "H3PORTAL"
    Private ReadOnly store As String = Path.Combine(Path.GetTempPath(), "h3-portal-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly savedCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly savedStore As String = PortalStandIn.Store
    ' H3000001, a half-yearly money back (821) begun ten years ago to the day, unpaid for the last year.
    Private ReadOnly doc As Date = Today.AddYears(-10)

    Public Sub New()
        ' The program writes and reads its dates as dd/MM/yyyy.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Directory.CreateDirectory(store)
        File.WriteAllLines(Path.Combine(store, "agents.txt"), {
            "# mobile|dob|mpin|appId|deviceId|agency|name",
            "9800000001|15/06/1975|4321|APP1|DEV1|" & Agency & "|Test Agent"})
        File.WriteAllLines(Path.Combine(store, "policies.txt"), {
            Agency & "|H3000001|Ravi Kumar|New Money Back-20|821|1|Normal|" & doc.ToString("yyyy-MM-dd") & "|" & doc.AddYears(9).ToString("yyyy-MM-dd") & "|500000|20|15|2|12000.40|1980-01-02|M|9811111111|ravi@example.in|12 Road|Kothrud|Pune|411038|B01|Pune City|Sita|Wife",
            Agency & "|H3000002|Asha Rao|New Endowment|914|1|Normal|2019-07-10|2024-07-10|200000|15|15|12|1250|1985-05-06|F|||Lane 4||Mumbai|400001|B01|Pune City||",
            Agency & "|H3000004|Mohan Das|Jeevan Anand|014|3|In Force|" & doc.AddYears(5).ToString("yyyy-MM-01") & "|" & Today.ToString("yyyy-MM-01") & "|100000|20|20|1|5000|1975-03-04|M|||||||B01|Pune City||",
            "OTHER001|H3000003|Not Mine|Jeevan Anand|915|1|Normal|2016-01-01|2024-01-01|100000|20|20|1|5000|1970-01-01|M|||||||B02|Elsewhere||"})
        PortalStandIn.Store = store
        PortalStandIn.Start()
        ' Another program serving at the portal's address (My.Settings.PortalUrl) would answer from its own store.
        Assert.True(GetType(PortalStandIn).GetField("listener", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing) IsNot Nothing,
                    "The portal's address " & Perfect_Agent_Plus.My.Settings.PortalUrl & " is taken by another program.")
        RemovePolicies()
        If File.Exists(CacheFile()) Then File.Delete(CacheFile())
        ' The agency, first in the list (lowest serial), with its MPIN registration and birth date.
        Execute("insert into AgencyMaster (AgencySerial, AgencyCode, AgencyMF, AgencyNameTitle, agtdob, mpin, mobmpin, ukeynew, deviceid) values (?,?,?,?,?,?,?,?,?)", -31, Agency, PortalId, "", "15/06/1975", "4321", "9800000001", "APP1", "DEV1")
        ' A policy of the agency stored before, with an older FUP and premium.
        Execute("insert into NewPolicyMaster (PolicyNumber, CusName, DOC, FUP, Premium, PolCode, CusCode, AgencyCode) values (?,?,?,?,?,?,?,?)", "H3000002", "Asha Rao", "10/07/2019", "10/07/2023", 1000, "PC99999931", "CU99999931", Agency)
        Execute("insert into NewCustomarMaster (PolCode, CusCode, CusName) values (?,?,?)", "PC99999931", "CU99999931", "Asha Rao")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemovePolicies()
        If File.Exists(CacheFile()) Then File.Delete(CacheFile())
        Try
            Directory.Delete(store, True)
        Catch ex As IOException
        End Try
        PortalStandIn.Store = savedStore
        X.accesstoken = ""
        Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    ' ---------------------------------------------------------------- jobs

    <Fact>
    Public Sub PolicyUpdateByMPIN_StoresTheAgencysPoliciesAndCustomers()
        Using f As NOPU = OpenPolicyUpdate()
            Click(f, "Button1")
            WaitForWorker(f)

            Dim pol As DataTable = Query("select * from NewPolicyMaster where PolicyNumber in ('H3000001','H3000002','H3000003') order by PolicyNumber")
            Assert.Equal(2, pol.Rows.Count)
            Dim r As DataRow = pol.Rows(0)
            Assert.Equal("H3000001", r("PolicyNumber"))
            Assert.Equal("Ravi Kumar", r("CusName"))
            Assert.Equal(doc.ToString("dd/MM/yyyy"), r("DOC"))
            Assert.Equal(doc.AddYears(9).ToString("dd/MM/yyyy"), r("FUP"))
            Assert.Equal("Half Yearly", r("Mode"))
            Assert.Equal(12000.0, CDbl(r("Premium")))
            Assert.Equal(500000.0, CDbl(r("SumAssured")))
            Assert.Equal(doc.AddYears(20).ToString("dd/MM/yyyy"), r("DOM"))
            Assert.Equal(Agency, r("AgencyCode"))
            Dim cus As DataTable = Query("select * from NewCustomarMaster where PolCode=?", r("PolCode"))
            Assert.Equal(1, cus.Rows.Count)
            Assert.Equal("Ravi Kumar", cus.Rows(0)("CusName"))
            Assert.Equal(Replace(CStr(r("PolCode")), "PC", "CU"), cus.Rows(0)("CusCode"))
            ' The policy stored before is updated, not added again.
            Assert.Equal("10/07/2024", pol.Rows(1)("FUP"))
            Assert.Equal(1250.0, CDbl(pol.Rows(1)("Premium")))
            ' The grid shows the agency's policies again from the database.
            Assert.Equal(3, CType(Member(f, "DataGridView1"), DataGridView).Rows.Count)
        End Using
        ' Money Back Revival's Search gives it its figures, as one entered in Policy Master: the premiums
        ' of a year ago, six months ago and today (3 x 12000) and the tenth year's benefit (15 % of 500000).
        Using mbr As New ShowMoneyBackRevivals
            mbr.Show()
            Assert.Equal({"SB Revivals Cases=1"}, Answering(Sub() mbr.btnCreateFile.PerformClick()))
            Dim row As DataRow = Query("select MBRMode, MBRPrmCount1, MBROSPrmAmt1, MBRSBDue1 from MoneyBackRevivalTable where MBRPolicyno='H3000001'").Rows(0)
            Assert.Equal({"H", "3", "36000", "75000"}, row.ItemArray.Select(Function(v) CStr(v)))
        End Using
        ' The SV/Maturity Calculator works out H3000004, fetched in force, whose DOB the portal's list leaves as
        ' 00/00/0000: 5 of 20 yearly premiums paid on 100000 give a paid-up value of 25000, and 15 years more at
        ' plan 14's 42 a thousand a maturity of 163000. Calculate All gives it the same row.
        Using calc As New LSMCalculator
            calc.Show()
            calc.txtSelectedPlan.Text = "14"
            calc.ComboPolMasterPresent.SelectedItem = "Show All Policies."
            calc.ComboPolicy.SelectedItem = "H3000004"
            calc.btnCalculateSelect.PerformClick()
            Dim rowOf As Func(Of String) = Function() String.Join("|", calc.D1.Rows.Cast(Of DataGridViewRow)().Where(Function(g) CStr(g.Cells(1).Value) = "H3000004").Select(Function(g) String.Join("|", Enumerable.Range(6, 5).Select(Function(i) CStr(g.Cells(i).Value)))))
            Assert.Equal("0|25000|0|0|163000", rowOf())
            Assert.Equal({"Calculation Completed"}, Answering(Sub() calc.btnCalculateALL.PerformClick()))
            Assert.Equal("0|25000|0|0|163000", rowOf())
        End Using
    End Sub

    <Fact>
    Public Sub PolicyUpdateByOTP_LogsInWithTheSentCodeAndStoresPolicies()
        Using f As NOPU = OpenPolicyUpdate()
            Click(f, "Button7")
            WaitForWorker(f)
            Assert.True(CType(Member(f, "Panel3"), Panel).Visible)
            Assert.Equal(1, Query("select * from NewPolicyMaster where PolicyNumber in ('H3000001','H3000002')").Rows.Count)

            CType(Member(f, "txtOTPs"), TextBox).Text = File.ReadAllText(Path.Combine(store, "otp.txt"))
            Click(f, "Button51")
            WaitForWorker(f)
            Assert.Equal(2, Query("select * from NewPolicyMaster where PolicyNumber in ('H3000001','H3000002')").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AddressByMPIN_StoresTheListedPoliciesAddresses()
        Using f As NOPU = OpenPolicyUpdate()
            Click(f, "Button1")
            WaitForWorker(f)
            Click(f, "Button12")
            WaitForWorker(f, "BackgroundWorker2")
            Dim cus As DataRow = Query("select * from NewCustomarMaster where PolCode=(select PolCode from NewPolicyMaster where PolicyNumber=?)", "H3000001").Rows(0)
            Assert.Equal("12 Road", cus("CusAdd1"))
            Assert.Equal("411038", cus("CusPIN"))
            Assert.Equal("02/01/1980", cus("CusDOB"))
            Dim pol As DataRow = Query("select Nominee, DOB from NewPolicyMaster where PolicyNumber=?", "H3000001").Rows(0)
            Assert.Equal("Sita", pol("Nominee"))
            Assert.Equal("02/01/1980", pol("DOB"))
        End Using
    End Sub

    <Fact>
    Public Sub AddressByOTP_AsksForTheSentCodeAndStoresTheAddresses()
        Using f As NOPU = OpenPolicyUpdate()
            Click(f, "Button1")
            WaitForWorker(f)
            Click(f, "Button13")
            WaitForWorker(f, "BackgroundWorker2")
            Assert.True(CType(Member(f, "Panel3"), Panel).Visible)

            CType(Member(f, "txtOTPs"), TextBox).Text = File.ReadAllText(Path.Combine(store, "otp.txt"))
            Click(f, "Button51")
            WaitForWorker(f, "BackgroundWorker2")
            Dim sql As String = "select CusAdd1 from NewCustomarMaster where PolCode=(select PolCode from NewPolicyMaster where PolicyNumber=?)"
            Assert.Equal("12 Road", Query(sql, "H3000001").Rows(0)(0))
            Assert.Equal("Lane 4", Query(sql, "H3000002").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub RowEditorUpdate_StoresTheEditedPremiumAndTerm()
        Using f As NOPU = OpenPolicyUpdate()
            Dim g As DataGridView = CType(Member(f, "DataGridView1"), DataGridView)
            g.CurrentCell = g.Rows(0).Cells(1)
            Invoke(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
            CType(Member(f, "txtPolicyTerm"), TextBox).Text = "18"
            CType(Member(f, "txtPolicyPremium"), TextBox).Text = "1500"
            Click(f, "Button5")
            Dim r As DataRow = Query("select * from NewPolicyMaster where PolicyNumber=?", "H3000002").Rows(0)
            Assert.Equal(1500.0, CDbl(r("Premium")))
            Assert.Equal(18, CInt(r("Term")))
            Assert.Equal("10/07/2037", r("DOM"))
        End Using
    End Sub

    <Theory, InlineData("Meena Joshi", "Meena Joshi"), InlineData("10 07 2019", "")>
    Public Sub Refresh_FillsANamelessRowFromItsImage(ByVal nameLine As String, ByVal name As String)
        Execute("update NewPolicyMaster set CusName='' where PolicyNumber=?", "H3000002")
        Dim folder As String = Path.Combine(Application.StartupPath, "Policy Images (" & PortalId & ")")
        Directory.CreateDirectory(folder)
        Using b As New Bitmap(400, 200), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.DrawString(nameLine & vbLf & "20(15" & vbLf & "12345.00" & vbLf & "28032025", New Font("DejaVu Sans", 20), Brushes.Black, 10, 10)
            b.Save(Path.Combine(folder, "H3000002.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Try
            Using f As NOPU = OpenPolicyUpdate()
                Answering(Sub() Click(f, "Button4"))
                ' A name line of numbers alone leaves no name, and a second Refresh goes over the row again.
                Answering(Sub() Click(f, "Button4"))
                Dim row As DataGridViewRow = CType(Member(f, "DataGridView1"), DataGridView).Rows(0)
                Assert.Equal(name, "" & row.Cells(2).Value)
                Assert.Equal("12345", row.Cells(9).Value)
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub RefreshImage2_ShowsThePortalsCaptcha()
        Using b As New Bitmap(120, 40)
            b.Save(Path.Combine(store, "Captcha.jpeg"), Imaging.ImageFormat.Jpeg)
        End Using
        Using f As NOPU = OpenPolicyUpdate()
            Invoke(Member(f, "RefreshImage2"), "OnClick", EventArgs.Empty)
            Assert.True(CType(Member(f, "CaptchaPanel2"), Panel).Visible)
            Assert.NotNull(CType(Member(f, "CapImage2"), PictureBox).Image)
        End Using
    End Sub

    <Fact>
    Public Sub Download_FetchesTheChosenCircularFromTheServer()
        Dim f As New FrmDownload
        f.Show()
        Dim list As ListBox = CType(Member(f, "LB_ECircular"), ListBox)
        Dim name As String = CStr(list.Items(0))
        Directory.CreateDirectory(Path.Combine(store, "PAP", "ECircular"))
        File.WriteAllText(Path.Combine(store, "PAP", "ECircular", name), "circular " & name)
        Dim target As String = Application.StartupPath() + "\ECircular\" + name
        If File.Exists(target) Then File.Delete(target)
        Try
            GetType(FrmDownload).GetMethod("xDownload", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, New Object() {name})
            Assert.Equal("circular " & name, File.ReadAllText(target))
        Finally
            f.Close()
            If File.Exists(target) Then File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub Download_TellsTheUserWhenTheServerHasNoSuchFile()
        Dim f As New FrmDownload
        f.Show()
        Dim name As String = CStr(CType(Member(f, "LB_ECircular"), ListBox).Items(0))
        Dim target As String = Application.StartupPath() + "\ECircular\" + name
        Try
            ' The test's store holds no circulars, so the server answers 404; the user is told.
            Dim shown As List(Of String) = Answering(Sub() GetType(FrmDownload).GetMethod("xDownload", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, New Object() {name}))
            Assert.Single(shown)
            Assert.Contains("404", shown(0))
        Finally
            f.Close()
            If File.Exists(target) Then File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub StatusText_GivesTheDeathUnderLapseAndMultipurposeClaimCodes()
        Using f As New NOPU, o As New NOPU_O
            For Each read As Func(Of String, String) In {New Func(Of String, String)(AddressOf f.iPolStatus), AddressOf o.iPolStatus}
                Assert.Equal("7", read("Death Claim Reported Under Pure Lapse Policies"))
                Assert.Equal("7", read("DEATH CLAJM REPORTED UNDER PURE LAPSE POLICIES"))
                Assert.Equal("16", read("Multipurpose Claim Admitted (Plan 89,103,109,117:"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Export_KeepsThePasswordOutOfTheFileName()
        Using f As NOPU = OpenPolicyUpdate(), o As New NOPU_O
            o.Show()
            CType(Member(o, "txtAgency"), TextBox).Text = Agency
            Click(o, "Button3")
            For Each form As Form In {CType(f, Form), o}
                CType(Member(form, "AgentPass"), TextBox).Text = "Pw4321"
                Dim name As String = CType(Member(form, "txtAgency"), TextBox).Text
                Try
                    Assert.Equal({"Complete"}, Answering(Sub() Invoke(form, "Button5_Click", form, EventArgs.Empty)))
                    Assert.Empty(Directory.GetFiles(Application.StartupPath, "*Pw4321*"))
                    Assert.True(File.Exists(Path.Combine(Application.StartupPath, name & ".txt")))
                Finally
                    For Each file As String In Directory.GetFiles(Application.StartupPath, name & "*.txt")
                        IO.File.Delete(file)
                    Next
                End Try
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OldFormBulkSave_KeepsTheStoredBranchCode()
        Execute("update NewPolicyMaster set BranchCode='B01' where PolicyNumber=?", "H3000002")
        Using o As New NOPU_O
            o.Show()
            CType(Member(o, "txtAgency"), TextBox).Text = Agency
            Click(o, "Button3")
            Assert.Equal({"Process Completed...!"}, Answering(Sub() Invoke(o, "Button4_Click", o, EventArgs.Empty)))
        End Using
        Assert.Equal("B01", Query("select BranchCode from NewPolicyMaster where PolicyNumber=?", "H3000002").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TermText_GivesThePPTOfShortAndDecimalTerms()
        Using f As New NOPU, o As New NOPU_O
            For Each read As Func(Of String, String) In {New Func(Of String, String)(AddressOf f.iPolPPT), AddressOf o.iPolPPT}
                Assert.Equal("15", read("15"))
                Assert.Equal("15", read("15.00"))
            Next
        End Using
    End Sub

    ' ---------------------------------------------------------------- helpers

    ''' <summary>Opens NOPU as Main does; it picks the first agency, the test's one.</summary>
    Private Shared Function OpenPolicyUpdate() As NOPU
        X.accesstoken = ""
        Dim f As New NOPU
        f.Show()
        Application.DoEvents()
        Assert.Equal(Agency, CType(Member(f, "GDComboAgencyCode"), ComboBox).Text)
        Return f
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal button As String)
        CType(Member(f, button), Button).PerformClick()
    End Sub

    ''' <summary>Lets the form's download worker run to its end and its completion run.</summary>
    Private Shared Sub WaitForWorker(ByVal f As NOPU, Optional ByVal worker As String = "BackgroundWorker1")
        Dim bw As System.ComponentModel.BackgroundWorker = CType(Member(f, worker), System.ComponentModel.BackgroundWorker)
        Dim t0 As Date = Now
        While bw.IsBusy AndAlso (Now - t0).TotalSeconds < 60
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        For i As Integer = 1 To 20
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>The cache NOPU keeps the day's policy list in (%TEMP%\agency date X.tmp).</summary>
    Private Shared Function CacheFile() As String
        Dim d As String = Today()
        Return Path.GetTempPath + PortalId + d.Replace("/", "").Replace("-", "") + "X.tmp"
    End Function

    Private Shared Sub RemovePolicies()
        Execute("delete from AgencyMaster where AgencyCode=?", Agency)
        For Each p As String In {"H3000001", "H3000002", "H3000003", "H3000004"}
            For Each r As DataRow In Query("select PolCode from NewPolicyMaster where PolicyNumber=?", p).Rows
                Execute("delete from NewCustomarMaster where PolCode=?", r("PolCode"))
            Next
            Execute("delete from NewPolicyMaster where PolicyNumber=?", p)
        Next
    End Sub

End Class
