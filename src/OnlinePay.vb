' Drives an online payment screen. On load it starts two server objects, selects the first
' software entry and computes SysID. The lookup click sends SysID with a product code to the
' registration server and fills the name, mobile, software ID and mail boxes from the reply. The
' pay click checks those boxes and the amount, then builds a payment address into HTML_Val and
' opens the HTML dialog. Load must run first, because both clicks depend on the selected software
' and the lookup also needs SysID.
Imports Perfect_Agent_Plus.Common
Imports System.IO
Imports System.Net
Public Class OnlinePay
    ''' <summary>
    ''' Stays empty until Load assigns it.
    ''' </summary>
    Public SysID As String = ""
    Private Sub OnlinePay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form ends the whole application, including the Me.Close calls after Pay and
        ' Back return from their dialogs.
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub
    Private Sub OnlinePay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RegistrationServerStandIn.Start()
        PaymentServerStandIn.Start()
        ' Makes txtSoft.Text non-empty before either click maps it to a code. Text matching none
        ' of the three names leaves the code empty.
        txtSoft.SelectedIndex = 0
        SysID = GetUserCodeNew()
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim PaySoft As String = ""
        If txtSoft.Text = "Perfect Agent Plus" Then PaySoft = "PAPW"
        If txtSoft.Text = "Perfect CLIA Plus" Then PaySoft = "PCPW"
        If txtSoft.Text = "Perfect DO Plus" Then PaySoft = "PDPW"
        Dim ui As String = UserAndRegCode(SysID, PaySoft, "USR")

        ' ui goes into the query as it is, without URL encoding.
        Dim Chk As String = My.Settings.RegistrationServer & "/androidapp/lib/register.php?t=ShowOnlyID&uc=" & ui
        Dim result1 As String = ""

        PictureBox3.Visible = True

        Try
            Dim request1 As HttpWebRequest = DirectCast(WebRequest.Create(Chk), HttpWebRequest)
            Dim response1 As HttpWebResponse = DirectCast(request1.GetResponse(), HttpWebResponse)
            Dim reader1 As New StreamReader(response1.GetResponseStream())
            result1 = reader1.ReadToEnd()
            PictureBox3.Visible = False
        Catch ex As Exception
            ' On any failure result1 stays empty, so the length test below skips all parsing and
            ' the boxes keep their values.
            MG("Please Check Your Internet Connection", 2)
            PictureBox3.Visible = False
        End Try

        Dim Name As String = ""
        Dim Mobile As String = ""
        Dim SoftID As String = ""
        Dim Mail As String = ""
        ' Replies of five characters or fewer are ignored. The two markers are tested
        ' independently.
        If result1.Length > 5 Then
            If result1.Contains("F11111") Then
                ' For example, "F11111|A|9876543210|7|m" fills Name A, Mobile 9876543210, SoftID 7
                ' and Mail m. A reply with fewer than five fields throws here.
                Dim arr() As String = result1.Split("|"c)
                Name = arr(1)
                Mobile = arr(2)
                SoftID = arr(3)
                Mail = arr(4)
                txtName.Text = Name
                txtMobile.Text = Mobile
                txtSoftID.Text = SoftID
                txtMail.Text = Mail
            End If
            If result1.Contains("N00000") Then
                txtName.Text = ""
                txtMobile.Text = ""
                txtSoftID.Text = ""
                txtMail.Text = ""
                MG("Software are Not Registered.....", 2)
            End If
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim MPN As New MainPageNew
        Me.Hide()
        MPN.ShowDialog()
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Name As String = txtName.Text
        Dim Mobile As String = txtMobile.Text
        Dim SoftID As String = txtSoftID.Text
        Dim Amount As String = txtAmount.Text
        Dim Mail As String = txtMail.Text
        ' Or evaluates both sides, and each length test also rejects the empty case. Only the
        ' first failing box gets a message.
        If Name.Equals("") Or Name.Length < 3 Then
            MG("Please Enter Name..", 2)
        ElseIf Mobile.Equals("") Or Mobile.Length < 10 Then
            MG("Please Enter Mobile No. ..", 2)
        ElseIf SoftID.Equals("") Or SoftID.Length < 2 Then
            MG("Please Enter Software ID. ..", 2)
        ElseIf Amount.Equals("") Or Amount.Length < 3 Then
            MG("Please Enter Amount. ..", 2)
        Else
            Dim product As String = ""
            If txtSoft.Text = "Perfect Agent Plus" Then product = "PAPW"
            If txtSoft.Text = "Perfect CLIA Plus" Then product = "PCPW"
            If txtSoft.Text = "Perfect DO Plus" Then product = "PDPW"
            ' Values are joined without URL encoding. The product code and SoftID are joined with
            ' "+", giving for example products=PAPW+7.
            Dim png As String = My.Settings.PaymentServer & "/Pay.php?payonline=88526&amount=" & Amount & "&name=" & Name & "&mobile=" & Mobile & "&mail=" & Mail & "&products=" & product & "+" & SoftID
            ' HTML_Val is set before the HTML dialog is created and shown.
            HTML_Val = png
            Dim payonline As New HTML
            Me.Hide()
            payonline.ShowDialog()
            Me.Close()
        End If
    End Sub
End Class
