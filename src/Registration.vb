Imports System.Net
Imports System.IO

Public Class Registration

    ''' <summary>
    ''' Closing this form ends the whole program unless the close is already part of an application
    ''' exit, so leaving it without quitting means hiding it first, as btnBack_Click does.
    ''' </summary>
    Private Sub Registration_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Builds one registration request from the form fields and loads it in WebBrowser3, so the
    ''' server's reply is shown as a page. Navigate returns at once, and PictureBox3 stays visible
    ''' until WebBrowser3_DocumentCompleted hides it.
    ''' </summary>
    Private Sub btnReg_Click(sender As Object, e As EventArgs) Handles btnReg.Click
        Dim css As String
        Dim actPass As String
        Dim sq As String
        Dim Ract As String
        Dim LogtType As String
        Dim CusName As String = txtCusName.Text
        Dim Divi As String
        Dim LicCode As String = txtLICcode.Text
        Dim Branch As String = txtBranch.Text
        Dim Mobile As String = txtMobile.Text
        Dim Mailid As String = txtMail.Text
        Dim Sale As String = txtSales.Text
        actPass = txtActPass.Text
        Dim Soft As String = txtSoft.Text
        Dim SysID As String = txtSysID.Text
        Dim UserCode As String
        Dim Softtype As String
        UserCode = ""
        Softtype = ""
        ' Maps the selected product to a user-code prefix and a software type number. Any other
        ' text leaves both empty, and UserAndRegCode then gets an empty prefix.
        If txtSoft.Text = "Perfect Agent Plus" Then
            UserCode = "PAPW"
            Softtype = "2"
        End If
        If txtSoft.Text = "Perfect CLIA Plus" Then
            UserCode = "PCPW"
            Softtype = "10"
        End If
        If txtSoft.Text = "Perfect DO Plus" Then
            UserCode = "PDPW"
            Softtype = "8"
        End If
        Dim UsrCode As String
        ' This code is derived before validation, so it is computed even when a check below exits.
        UsrCode = Common.UserAndRegCode(txtSysID.Text, UserCode, "USR")
        ' Checks run in order and only the first failure is reported. For example, a code of
        ' "AB12" (4 characters) fails the length check and shows the same message as an empty
        ' code.
        If CusName.Equals("") Then
            Common.MG("Please Enter Name.", 2)
            Exit Sub
        ElseIf LicCode.Equals("") Then
            Common.MG("Please Enter Agency/DO/CLIA Code.", 2)
            Exit Sub
        ElseIf LicCode.Length < 5 Then
            Common.MG("Please Enter Agency/DO/CLIA Code.", 2)
            Exit Sub
        ElseIf Mobile.Length < 10 Then
            Common.MG("Please Enter 10 digit Mobile Number.", 2)
            Exit Sub
        ElseIf Sale.Length < 10 Then
            Common.MG("Please Enter 10 digit Sales ID.", 2)
            Exit Sub
        ElseIf actPass.Length < 1 Then
            Common.MG("Please Enter Sales Password.", 2)
            Exit Sub
        ElseIf txtDivision.Text.Length < 3 Then
            Common.MG("Please Enter Division Name.", 2)
            Exit Sub
        ElseIf txtDivision.Text.Contains("Not Found") Then
            Common.MG("Please Enter Division Name.", 2)
            Exit Sub
        ElseIf txtSales.Text.Contains("Not Found") Then
            Common.MG("Please Enter 10 digit Sales ID.", 2)
            Exit Sub
        End If
        Dim InterPhone As String = Common.PMobile
        ' For example, branch "abc" with code "12345" gives "ABC|12345".
        Divi = Branch.ToUpper + "|" & LicCode
        PictureBox3.Visible = True
        css = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type="
        If Mailid.Equals("") Then Mailid = "sales@vendor-web.example"
        ' Birth date, address, validity and location are sent as fixed values, and two spaces plus
        ' "(Win)" are appended to branch_code.
        Ract = css & "addmyuserAll&cusdob=01/01/1900&name=" & CusName & "&address=NA&emale=" & Mailid & "&mobile=" & Mobile & "&phone=" & InterPhone & "&branch_code=" & Divi & "  (Win)&dealer=" & Sale & "&ucode=" & UsrCode & "&softtype=" & Softtype & "&pass=" & actPass & "&validity=0&location=0A0"
        WebBrowser3.Navigate(Ract)
    End Sub
    ''' <summary>
    ''' Asks the server for the ID already linked to this machine. The user code is derived the same
    ''' way as in btnReg_Click, so the product selection must match the one used when registering.
    ''' </summary>
    Private Sub btnOld_Click(sender As Object, e As EventArgs) Handles btnOld.Click
        Dim UserCode As String
        PictureBox3.Visible = True
        UserCode = ""
        If txtSoft.Text = "Perfect Agent Plus" Then UserCode = "PAPW"
        If txtSoft.Text = "Perfect CLIA Plus" Then UserCode = "PCPW"
        If txtSoft.Text = "Perfect DO Plus" Then UserCode = "PDPW"
        Dim UsrCode As String
        UsrCode = Common.UserAndRegCode(txtSysID.Text, UserCode, "USR")
        WebBrowser3.Navigate(My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=ShowID&uc=" & UsrCode)
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the main page closes. Me.Close then raises FormClosing, which exits
    ''' the program.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Dim ex As New MainPageNew
        Me.Hide()
        ex.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' These KeyUp handlers set the box's casing: upper for name, code, branch and division, lower
    ''' for mail.
    ''' </summary>
    Private Sub T1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCusName.KeyUp
        txtCusName.CharacterCasing = CharacterCasing.Upper
    End Sub
    Private Sub txtLICcode_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtLICcode.KeyUp
        txtLICcode.CharacterCasing = CharacterCasing.Upper
    End Sub
    Private Sub T3_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyUp
        txtBranch.CharacterCasing = CharacterCasing.Upper
    End Sub
    Private Sub T4_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMail.KeyUp
        txtMail.CharacterCasing = CharacterCasing.Lower
    End Sub
    Private Sub T5_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        txtDivision.CharacterCasing = CharacterCasing.Upper
    End Sub
    ''' <summary>
    ''' Lets through backspace (8) and the digits '0' to '9' (48 to 57). Marking any other key as
    ''' handled stops it from being entered. The Sales box below uses the same rule.
    ''' </summary>
    Private Sub T2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub T6_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSales.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selecting index 0 makes sure a product is chosen before any button builds a user code. The
    ''' system ID shown here is the input every user code is derived from.
    ''' </summary>
    Private Sub Registration_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        RegistrationServerStandIn.Start()
        Me.Text = Common.SV
        txtSoft.SelectedIndex = 0
        Me.txtSysID.Text = Common.GetUserCodeNew
    End Sub
    ''' <summary>
    ''' Clearing both boxes first means stale division and sales values never survive a branch edit.
    ''' From three characters on, each keystroke sends a lookup request and waits for it on the UI
    ''' thread.
    ''' </summary>
    Private Sub txtBranch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBranch.TextChanged
        txtDivision.Text = ""
        txtSales.Text = ""
        If txtBranch.Text.Length > 2 Then
            PictureBox1.Visible = True
            Dim products As String = ""

            Try
                Dim req2 As HttpWebRequest = HttpWebRequest.Create(My.Settings.RegistrationServer & "/androidapp/lib/search.php?CheckBranchDiv=123456&bcode=" & txtBranch.Text)
                Dim res2 As HttpWebResponse = req2.GetResponse()
                Dim reader2 As New StreamReader(res2.GetResponseStream)
                products = reader2.ReadToEnd
            Catch ex As Exception
                ' After a failure, products stays empty, so the Else branch below hides the
                ' spinner and clears both boxes.
                Common.MG("Please Check Your Internet Connection", 2)
            End Try
            ' The reply is split on "|". A first part of "0" means the branch is unknown.
            ' Otherwise, "NORTH|9876543210" sets the division to NORTH and the sales ID to
            ' 9876543210.
            If products.Contains("|") Then
                PictureBox1.Visible = False
                Dim per() As String = products.Split("|"c)
                If per(0) = "0" Then
                    txtDivision.Text = "Not Found"
                    txtSales.Text = "Not Found"
                Else
                    txtDivision.Text = per(0)
                    txtSales.Text = per(1)
                End If


            Else
                PictureBox1.Visible = False
                txtDivision.Text = ""
                txtSales.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' This handler runs after every page load in WebBrowser3. The register, show-ID and
    ''' demo-to-full requests all share this one spinner.
    ''' </summary>
    Private Sub WebBrowser3_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted
        PictureBox3.Visible = False

    End Sub
    Private Sub txtMobile_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMobile.TextChanged
    End Sub
    ''' <summary>
    ''' Sends the same derived user code to a different page with t=DemoToFull. The reply is shown
    ''' in WebBrowser3, as for the other requests.
    ''' </summary>
    Private Sub btnDemoToFull_Click(sender As System.Object, e As System.EventArgs) Handles btnDemoToFull.Click
        Dim css As String
        Dim UserCode As String
        UserCode = ""
        If txtSoft.Text = "Perfect Agent Plus" Then UserCode = "PAPW"
        If txtSoft.Text = "Perfect CLIA Plus" Then UserCode = "PCPW"
        If txtSoft.Text = "Perfect DO Plus" Then UserCode = "PDPW"
        Dim UsrCode As String
        UsrCode = Common.UserAndRegCode(txtSysID.Text, UserCode, "USR")
        PictureBox3.Visible = True
        css = My.Settings.RegistrationServer & "/androidapp/androidReg.php?t=DemoToFull&uc=" & UsrCode
        WebBrowser3.Navigate(css)
    End Sub

End Class
