''' <summary>
''' Lets a user ask the registration server for a permission code for a mobile number, then submit
''' that code to re-register the chosen software. Both buttons check the input, map the selected
''' software to codes, build a query URL on My.Settings.RegistrationServer and load it in
''' WebBrowser3, whose completion hides the busy picture. Key filters keep the mobile and code boxes
''' numeric, and closing this form, except during Application.Exit, ends the application.
''' </summary>
Public Class ReRegistration
    Private Sub ReRegistration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub
    Private Sub ReRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RegistrationServerStandIn.Start()
        Me.Text = Common.SV
        ' Preselects the first software entry so txtSoft.Text is not blank when a button is
        ' clicked.
        txtSoft.SelectedIndex = 0
    End Sub
    Private Sub btnOTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOTP.Click
        Dim surl As String

        Dim mob As String = txtMobile.Text
        ' Only a minimum length is checked here; the key filter already keeps the box to digits.
        If mob.Length < 10 Then
            Common.MG("Please Enter 10 digit Mobile Number.", 2)
            Exit Sub
        End If

        Dim Pcode As String = ""
        Dim VcCode As String = ""
        ' A name outside these three leaves both codes empty, so softtype goes out blank.
        If txtSoft.Text = "Perfect Agent Plus" Then
            Pcode = "PAPW"
            VcCode = "2"
        ElseIf txtSoft.Text = "Perfect CLIA Plus" Then
            Pcode = "PCPW"
            VcCode = "10"
        ElseIf txtSoft.Text = "Perfect DO Plus" Then
            Pcode = "PDPW"
            VcCode = "8"
        End If
        ' Example: mobile 9876543210 with VcCode "10" gives
        ' ...register.php?type=showPermission&mobile=9876543210&softtype=10.
        surl = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=showPermission&mobile=" & txtMobile.Text & "&softtype=" & VcCode
        PictureBox3.Visible = True
        WebBrowser3.Navigate(surl)

    End Sub
    Private Sub WebBrowser3_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted
        ' Runs after either button's request loads, so one indicator serves both.
        PictureBox3.Visible = False

    End Sub

    Private Sub txtMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress
        ' Code 8 is Backspace and passes; any other key outside '0' (48) to '9' (57) is dropped by
        ' setting Handled.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtOTP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOTP.KeyPress
        ' Same digits-plus-Backspace rule as the mobile box.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Dim opk As New MainPageNew
        Me.Hide()
        ' ShowDialog blocks until the main page closes; Me.Close then raises FormClosing, which
        ' exits the application.
        opk.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOld.Click
        Dim surl As String
        Dim mob As String = txtMobile.Text
        If mob.Length < 10 Then
            Common.MG("Please Enter 10 digit Mobile Number.", 2)
            Exit Sub
        End If

        Dim otp As String = txtOTP.Text
        ' The code needs at least 10 characters, the same minimum as the mobile number.
        If otp.Length < 10 Then
            Common.MG("Please Enter 10 digit OTP.", 2)
            Exit Sub
        End If

        Dim UsrCode As String = Common.GetUserCodeNew()
        Dim Pcode As String = ""
        Dim Vcode As String = ""
        If txtSoft.Text = "Perfect Agent Plus" Then
            Pcode = "PAPW"
            Vcode = "2"
        ElseIf txtSoft.Text = "Perfect CLIA Plus" Then
            Pcode = "PCPW"
            Vcode = "10"
        ElseIf txtSoft.Text = "Perfect DO Plus" Then
            Pcode = "PDPW"
            Vcode = "8"
        End If

        Dim UsrRegCode = Common.UserAndRegCode(UsrCode, Pcode, "USR")
        Dim Phone As String = Common.PMobile()
        ' The entered code is sent as ServerKey, and the phone comes from Common.PMobile, not from
        ' txtMobile.
        surl = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=changevals&ServerKey=" & txtOTP.Text & "&phone=" & Phone & "&usercode=" & UsrRegCode
        PictureBox3.Visible = True
        WebBrowser3.Navigate(surl)
    End Sub

End Class
