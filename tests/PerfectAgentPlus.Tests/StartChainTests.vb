Imports System.Globalization
Imports System.Threading
Imports Microsoft.Win32
Imports Perfect_Agent_Plus

''' <summary>
''' The start chain: the licence gate NewFormMain with its 20-start trial and its registration code,
''' and the Login window in front of Main.
''' Each test drives the forms through their own handlers and puts back what they change: the
''' registry keys (HKCU\Software\SystemBackup, and the date formats DateChangeSystemFormate writes),
''' the registration record (NewPerfectClient) and the program's culture.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class StartChainTests
    Implements IDisposable

    Private Shared ReadOnly Keys() As String = {"Software\SystemBackup\Win89", "Software\SystemBackup\Win86", "Software\SystemBackup\Win2017", "Control Panel\International"}
    Private ReadOnly savedKeys As New Dictionary(Of String, Dictionary(Of String, Object))
    Private ReadOnly savedClients As DataTable = Query("select * from NewPerfectClient")
    Private ReadOnly savedCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly savedDefaultCulture As CultureInfo = CultureInfo.DefaultThreadCurrentCulture
    Private ReadOnly forms As New List(Of Form)

    Public Sub New()
        ' The program writes and reads its dates as dd/MM/yyyy (DateChangeSystemFormate).
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        For Each k As String In Keys
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(k)
                If key IsNot Nothing Then
                    savedKeys(k) = key.GetValueNames().ToDictionary(Function(n) n, Function(n) key.GetValue(n))
                End If
            End Using
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In forms
            ' Closing Login or Main ends the application (their FormClosing), so they are only put away.
            If TypeOf f Is Login OrElse TypeOf f Is Main Then f.Dispose() Else f.Close()
        Next
        For Each k As String In Keys
            Registry.CurrentUser.DeleteSubKeyTree(k, False)
            If savedKeys.ContainsKey(k) Then
                Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(k)
                    For Each v In savedKeys(k)
                        key.SetValue(v.Key, v.Value)
                    Next
                End Using
            End If
        Next
        Restore("NewPerfectClient", savedClients)
        CultureInfo.DefaultThreadCurrentCulture = savedDefaultCulture
        Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    <Fact>
    Public Sub TrialCounter_TheTwentiethStartIsTheLastAndThe21stIsStopped()
        SetTrialCount("19")
        Dim gate = Shown(New NewFormMain())
        Assert.Equal("Number of Trials Left 1", gate.Text)
        Assert.True(Find(Of Button)(gate, "Button2").Enabled)
        Assert.Equal("20", TrialCount())

        gate = Shown(New NewFormMain())
        Assert.Equal("Trial Expired", gate.Text)
        Assert.False(Find(Of Button)(gate, "Button2").Enabled)
        Assert.Equal("20", TrialCount())
    End Sub

    <Fact>
    Public Sub WrongRegistrationCodeIsRefused()
        SetTrialCount("3")
        Dim gate = Shown(New NewFormMain())
        Find(Of TextBox)(gate, "PCName").Text = "TEST AGENT"
        Find(Of TextBox)(gate, "PCAdd").Text = "12 TEST ROAD, TEST TOWN"
        Find(Of TextBox)(gate, "PCMobile").Text = "9876543210"
        Find(Of TextBox)(gate, "PCBranch").Text = "ABC1"
        Find(Of TextBox)(gate, "PCAgtDoCode").Text = "AG12345"
        Find(Of TextBox)(gate, "PCDealer").Text = "1234567890"
        Find(Of DateTimePicker)(gate, "PCLicenseDate").Value = Today
        Find(Of Button)(gate, "Button4").PerformClick()
        Find(Of MaskedTextBox)(gate, "PCRegCode").Text = "1234512345123451234512345"

        Dim messages = Answering(Sub() Find(Of Button)(gate, "Button1").PerformClick())

        Assert.Contains("Wrong Registration Code.", messages)
        Assert.False(Find(Of Button)(gate, "Button2").Enabled)
        Assert.Equal(0, Query("select * from NewPerfectClient").Rows.Count)
        Assert.Equal("4", TrialCount())
    End Sub

    <Fact>
    Public Sub WrongPasswordDoesNotOpenMain()
        Execute("delete from NewPerfectClient")
        Execute("insert into NewPerfectClient (PCCode, PCName, PCPassword) values (?, ?, ?)", "PC1", "TEST AGENT", "right")
        Dim window = Shown(New Login())
        Find(Of TextBox)(window, "txtPassword").Text = "wrong"

        Dim messages = Answering(Sub() Find(Of Button)(window, "Button1").PerformClick())

        Assert.Contains("Invalid Password", messages)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is Main)
        Assert.True(window.Visible)
        Assert.Equal("", Find(Of TextBox)(window, "txtPassword").Text)
    End Sub

    <Fact>
    Public Sub FirstStartOnANewMachine_DatesAreDayFirstAndMainsButtonsAreNotCovered()
        For Each k As String In Keys
            Registry.CurrentUser.DeleteSubKeyTree(k, False)
        Next
        Execute("delete from NewPerfectClient")
        Shown(New NewFormMain())
        Dim trial As Form = Shown(Perfect_Agent_Plus.My.MyProject.Forms.NewFormMain2017)
        Find(Of Button)(trial, "Button8").PerformClick()
        Find(Of Button)(Shown(Perfect_Agent_Plus.My.MyProject.Forms.Login), "Button1").PerformClick()
        Dim menu As Form = Shown(Perfect_Agent_Plus.My.MyProject.Forms.Main)

        Assert.Equal("dd/MM/yyyy", CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)
        Assert.Equal("dd/MM/yyyy", CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern)
        Assert.DoesNotContain(menu.Controls.OfType(Of MdiClient)(), Function(c) c.Visible)
    End Sub

    ' ---- helpers ----

    Private Shared Sub SetTrialCount(ByVal count As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(Keys(0))
            key.SetValue("C", count)
        End Using
        Execute("delete from NewPerfectClient")
    End Sub

    Private Shared Function TrialCount() As String
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(Keys(0))
            Return CStr(key.GetValue("C"))
        End Using
    End Function

    Private Function Shown(Of T As Form)(ByVal f As T) As T
        forms.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

End Class
