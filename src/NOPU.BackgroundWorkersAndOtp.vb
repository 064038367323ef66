' Logs into the agent portal by MPIN or OTP on two background workers, then loads policy data into
' DataGridView1. BackgroundWorker1 does the full download: it runs a policy search at most once
' per agency text and day, caches it in a temp file, parses it and adds each policy to the grid.
' BackgroundWorker2 revisits grid rows whose column 15 holds fewer than five characters and
' fetches each policy's details. The click handlers set the shared static fields xLOGINTYPE and
' xAddress before calling RunWorkerAsync. An OTP login takes two worker runs: the request, then
' Button51's submit, which goes back to the worker that xAddress names.
Imports Perfect_Agent_Plus.X
Imports System.IO

Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the step a worker runs: "MPIN", "OTP" (only asks for an OTP) or "SubmitOTP". The
    ''' completion handlers read it too, to choose between showing the OTP panel and refreshing the
    ''' grid.
    ''' </summary>
    Public Shared xLOGINTYPE As String
    ''' <summary>
    ''' "Y" when the flow began from Button12 or Button13 (BackgroundWorker2), "N" when it began
    ''' from Button1 or Button7 (BackgroundWorker1). Button51 uses it to send an OTP submit to the
    ''' same worker that requested the OTP.
    ''' </summary>
    Public Shared xAddress As String
    ''' <summary>
    ''' rawresponse is overwritten by every login and PortalGet call, so it must be read right after the
    ''' call it belongs to.
    ''' </summary>
    Public Shared rawresponse As String

    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker

#Region "Buttons"
    ''' <summary>
    ''' Runs on a worker thread. It first logs in as xLOGINTYPE says; any run other than an OTP
    ''' request then downloads the policy list and fills the grid.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork_1(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        System.Threading.Thread.Sleep(500)
        If xLOGINTYPE = "MPIN" Then
            LoginMPIN()
            Dim xxxzzz As String = ""
            ' LoginMPIN leaves the portal's reply in rawresponse, and each known error text ends
            ' the run. RunWorkerCompleted still fires after an early exit, so the spinner is
            ' hidden and the grid is reloaded.
            If rawresponse.Contains("Invalid Mobile Number") Then
                xxxzzz = "Invalid Mobile Number"
                MsgBox(xxxzzz)
                Exit Sub
            End If
            If rawresponse.Contains("Invalid Appid") Then
                xxxzzz = "Invalid Appid"
                MsgBox(xxxzzz)
                Exit Sub
            End If
            If rawresponse.Contains("Invalid Mpin") Then
                xxxzzz = "Invalid Mpin"
                MsgBox(xxxzzz)
                Exit Sub
            End If
            ' An empty accesstoken means the login produced no token, even though none of the
            ' known error texts matched.
            If accesstoken = "" Then
                MsgBox("Check Login ID/Password Or LIC Server Not Working This Time...")
                Exit Sub
            End If
        End If
        ' "OTP" only sends the request, and the OTP panel is shown once the run completes. The
        ' Else branch covers both a successful "MPIN" login and "SubmitOTP".
        If xLOGINTYPE = "OTP" Then
            LoginOTP()
        Else
            If xLOGINTYPE = "SubmitOTP" Then
                LoginSubOTP()
                Dim xxxzzz As String = ""

                If accesstoken = "" Then
                    MsgBox("Check Login ID/Password Or LIC Server Not Working This Time...")
                    Exit Sub
                End If
            End If
            ' The cache path is the temp folder, then the agency text, then the current date as
            ' text with "/" and "-" removed, then "X.tmp". The file therefore changes each day and
            ' for each agency.
            Dim xcdate As String = Today()
            Dim xtempfile As String = System.IO.Path.GetTempPath + txtAgency.Text + xcdate.Replace("/", "").Replace("-", "") + "X.tmp"
            ' If the file already exists the portal is not called, so a second run for the same
            ' agency on the same day re-parses the earlier results.
            If File.Exists(xtempfile) = False Then

                ' Milliseconds since the Unix epoch are sent as the _dc query value, so this value
                ' differs on each call.
                Dim ss As String = CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalMilliseconds)
                ' The context and both date bounds are encrypted with xEncyript using TempWeb,
                ' then URL-encoded. The wide 1950–2050 range keeps the date filter from leaving
                ' out policies.
                Dim ctxt As String = xUrlEncode(xEncyript("doc", TempWeb), TempWeb)
                Dim sdate11 As String = xUrlEncode(xEncyript("1950-01-01", TempWeb), TempWeb)
                Dim edate11 As String = xUrlEncode(xEncyript("2050-01-01", TempWeb), TempWeb)
                Dim xurlloop As String = PortalBase() + "/AgentBFFService/agents/policysearch?_dc=" + ss + "&context=" + ctxt + "&startDoc=" + sdate11 + "&endDoc=" + edate11 + "&count=0&page=1&start=0&limit=0"
                Try
                    ' On the worker thread InvokeRequired is true, so the label is set through
                    ' Invoke. Any error is swallowed, so a failed status update never stops the
                    ' download.
                    If Me.lblStatus.InvokeRequired Then
                        Me.lblStatus.Invoke(Sub() Me.lblStatus.Text = "Serching Data")
                    End If
                Catch ex As Exception
                End Try
                PortalGet(xurlloop)
                Dim kkkk As String = rawresponse
                ' The reply is cached only when it holds both keys. Otherwise the run ends with no
                ' file, and the next run asks the portal again.
                If rawresponse.Contains("policyNumber") And rawresponse.Contains("planName") Then

                    Dim ff102 As String = WriteToTempFile(rawresponse, txtAgency.Text)
                Else
                    MsgBox("Data Not Found Try Again...")
                    Exit Sub
                End If
            End If
            Dim dfg As String = File.ReadAllText(xtempfile)
            Dim xList As New ArrayList
            ' The text is cut at every "}", so each chunk that holds a policyNumber is read as one
            ' policy's flat fields. For example, {"policyNumber":"1",...},{"policyNumber":"2",...}
            ' yields one chunk per policy.
            Dim xx() As String = dfg.Split("}"c)
            Dim xPolList As String = ""

            Dim xxxx As String
            ' ddd is the total count of "policyNumber" in the text and ttt is the running index.
            ' Together they give a status such as "40/3  : ..." for the third of forty policies.
            Dim ddd As Integer = word_frequency("policyNumber", dfg)
            Dim ttt As Integer = 0
            For i = 0 To xx.Length - 1
                If xx(i).Contains("policyNumber") Then
                    ttt = ttt + 1
                    Dim xpolicyNumber As String = GetJsonVal(xx(i), "policyNumber").Trim
                    Dim xfullName As String = GetJsonVal(xx(i), "fullName").Trim
                    Dim xPlanName_DFG As String = GetJsonVal(xx(i), "planName").Trim
                    ' The agency code from the reply, with dashes removed, is replaced by the
                    ' combo box's text whenever this runs off the UI thread. The grid then gets
                    ' the agency the user selected.
                    Dim xagencyCode_DFG As String = GetJsonVal(xx(i), "agencyCode").Replace("-", "").Trim
                    Try
                        If Me.GDComboAgencyCode.InvokeRequired Then
                            Me.GDComboAgencyCode.Invoke(Sub() xagencyCode_DFG = Me.GDComboAgencyCode.Text)
                        End If
                    Catch ex As Exception
                    End Try
                    Dim xplanNumber As String = GetJsonVal(xx(i), "planNumber").Trim
                    Dim xpolicyStatus As String = GetJsonVal(xx(i), "policyStatus").Trim
                    ' Dates pass through REV, and numeric fields drop decimals before use. The
                    ' plan-derived values gPPT and MatDate are built from these cleaned fields.
                    Dim xfirstUnpaid1 As String = REV(GetJsonVal(xx(i), "firstUnpaid")).Trim
                    Dim xdoc1 As String = REV(GetJsonVal(xx(i), "doc"))
                    Dim xsumAssured1 As String = DropDecimals(GetJsonVal(xx(i), "sumAssured")).Trim
                    Dim xpolicyTerm1 As String = DropDecimals(GetJsonVal(xx(i), "policyTerm")).Trim
                    Dim xpaymentMode1 As String = PortalModeName(DropDecimals(GetJsonVal(xx(i), "paymentMode"))).Trim
                    Dim xpremiumAmount1 As String = DropDecimals(GetJsonVal(xx(i), "premiumAmount")).Trim
                    Dim xppt11 As String = gPPT(xplanNumber, xpolicyTerm1, xpaymentMode1)
                    Dim xmat1 As String = MatDate(xdoc1, xpolicyTerm1)
                    ' DataFullDFG writes the row into DataGridView1. Its returned text follows the
                    ' "total/index" prefix in the status label.
                    Dim xstatus11 As String = ddd & "/" & ttt & "  : " & DataFullDFG(xpolicyNumber, xfullName, xPlanName_DFG, xagencyCode_DFG, xplanNumber, xpolicyStatus, xfirstUnpaid1, xdoc1, xsumAssured1, xpolicyTerm1, xpaymentMode1, xpremiumAmount1, xppt11, xmat1, DataGridView1)
                    Try
                        If Me.lblStatus.InvokeRequired Then
                            Me.lblStatus.Invoke(Sub() Me.lblStatus.Text = xstatus11)
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next
            xxxx = ""
            If xxxx = "" Then
                Exit Sub
            End If

            For i = 0 To xList.Count - 1
                Try
                    Dim mmdd As String = xList(i)
                    xxxx = xList.Count & "/" & i + 1 & "  : " & mmdd
                    If GetDG(mmdd, DataGridView1) = False Then
                        Dim ss11 As String = CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalMilliseconds)
                        Dim xurll As String = PortalBase() + "/AgentBFFService/agentpolicy/policyInfo?policyNumber=" + EncodeTo64(mmdd) + "&_dc=" + ss11 + ""
                        PortalGet(xurll)
                        If rawresponse.Contains("policyNumber") And rawresponse.Contains("planName") Then
                            rawresponse = rawresponse.Replace("'", "")
                            xxxx = xList.Count & "/" & i + 1 & "  : " & DataFullNew(rawresponse, DataGridView1)
                        End If
                    Else
                    End If

                    Try
                        If Me.lblStatus.InvokeRequired Then
                            Me.lblStatus.Invoke(Sub() Me.lblStatus.Text = xxxx)
                        End If
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                End Try
            Next
        End If


    End Sub

    ''' <summary>
    ''' Submits the OTP the user typed. Only its length is checked, so "12345" is rejected while any
    ''' six characters pass.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As System.EventArgs) Handles Button51.Click
        xOTP = txtOTPs.Text
        If Not xOTP.Length = 6 Then
            MessageBox.Show("Please Enter 6 digit OTP", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lblStatus.Text = "Please Enter 6 digit OTP...."
        Else
            Me.Panel3.Visible = False
            txtOTPs.Text = ""
            ' Both branches set the same login type and differ only in which worker finishes the
            ' login.
            If xAddress = "Y" Then
                xLOGINTYPE = "SubmitOTP"
                PictureBox4.Visible = True
                BackgroundWorker2.RunWorkerAsync()
            Else
                xLOGINTYPE = "SubmitOTP"
                PictureBox4.Visible = True
                BackgroundWorker1.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts an MPIN login followed by the detail refresh. It needs rows already in the grid and
    ''' does nothing while BackgroundWorker2 is busy.
    ''' </summary>
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        Dim iii As Integer = Me.DataGridView1.RowCount
        If iii = 0 Then
            MessageBox.Show("Please download Policy First.. ", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If BackgroundWorker2.IsBusy Then
            Exit Sub
        End If
        xLOGINTYPE = "MPIN"
        xAddress = "Y"
        PictureBox4.Visible = True
        BackgroundWorker2.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Requests an OTP for the detail refresh. The login type is set before the date-of-birth
    ''' check, but no worker starts if that check fails.
    ''' </summary>
    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        Dim iii As Integer = Me.DataGridView1.RowCount
        If iii = 0 Then
            MessageBox.Show("Please download Policy First.. ", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If BackgroundWorker2.IsBusy Then
            Exit Sub
        End If

        xLOGINTYPE = "OTP"
        xAddress = "Y"
        ' xAgtdob must be exactly ten characters, the length of a date written as dd-MM-yyyy.
        If Not xAgtdob.Length = 10 Then
            lblStatus.Text = "Please Check Your Date Of Birth...."
            MessageBox.Show("Please Check Your Date Of Birth....", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            PictureBox4.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' This runs on every exit from DoWork, including early exits after a failed login, so the
    ''' spinner is always hidden. After an OTP request the OTP panel is shown, as for the download.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        PictureBox4.Visible = False
        If xLOGINTYPE = "OTP" Then ShowOtpRequestStatus()
    End Sub

    ''' <summary>
    ''' Uses the same login checks as BackgroundWorker1. After a successful MPIN login or OTP
    ''' submit, it fetches details for grid rows instead of running a search.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork_1(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        System.Threading.Thread.Sleep(500)
        If xLOGINTYPE = "MPIN" Then
            LoginMPIN()
            Dim xxxzzz As String = ""
            If rawresponse.Contains("Invalid Mobile Number") Then
                xxxzzz = "Invalid Mobile Number"
                MsgBox(xxxzzz)
                Exit Sub
            End If
            If rawresponse.Contains("Invalid Appid") Then
                xxxzzz = "Invalid Appid"
                MsgBox(xxxzzz)
                Exit Sub
            End If
            If rawresponse.Contains("Invalid Mpin") Then
                xxxzzz = "Invalid Mpin"
                MsgBox(xxxzzz)
                Exit Sub
            End If
            If accesstoken = "" Then
                MsgBox("Check Login ID/Password Or LIC Server Not Working This Time...")
                Exit Sub
            End If
        End If
        If xLOGINTYPE = "OTP" Then
            LoginOTP()
        Else
            If xLOGINTYPE = "SubmitOTP" Then
                LoginSubOTP()
                Dim xxxzzz As String = ""

                If accesstoken = "" Then
                    MsgBox("Check Login ID/Password Or OTP Or LIC Server Not Working This Time...")
                    Exit Sub
                End If
            End If
            Dim xList As New ArrayList
            Try
                ' The grid may only be read on the UI thread. Invoke blocks until the lambda ends,
                ' so xList is complete before the loop below starts.
                If Me.DataGridView1.InvokeRequired Then
                    Me.DataGridView1.Invoke(Sub()

                                                For i = 0 To Me.DataGridView1.Rows.Count - 1
                                                    ' Column 1 is taken as the policy number. A row is
                                                    ' queued when column 15 holds fewer than five
                                                    ' characters. A cell that cannot be read as text
                                                    ' raises an error that ends the scan, but the rows
                                                    ' already queued are still fetched.
                                                    Dim ifp As String = Me.DataGridView1.Rows(i).Cells(1).Value

                                                    Dim iname As String = Me.DataGridView1.Rows(i).Cells(15).Value
                                                    If iname.Length < 5 Then
                                                        xList.Add(ifp)
                                                    End If
                                                Next
                                            End Sub)
                End If
            Catch ex As Exception
            End Try
            Dim ff As String = ""
            For i = 0 To xList.Count - 1
                Try
                    Dim mmdd As String = xList(i)
                    ff = xList.Count & "/" & i + 1 & "  : " & mmdd
                    ' Details are fetched only when GetDG returns True for the policy number. The
                    ' number is Base64-encoded into the policyInfo query.
                    If GetDG(mmdd, DataGridView1) = True Then
                        Dim ss11 As String = CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalMilliseconds)
                        Dim xurll As String = PortalBase() + "/AgentBFFService/agentpolicy/policyInfo?policyNumber=" + EncodeTo64(mmdd) + "&_dc=" + ss11 + ""
                        PortalGet(xurll)
                        If rawresponse.Contains("policyNumber") And rawresponse.Contains("planName") Then
                            ' Apostrophes are removed from the reply before DataFullNew updates
                            ' the grid, and DataFullNew's text replaces the status line.
                            rawresponse = rawresponse.Replace("'", "")
                            ff = xList.Count & "/" & i + 1 & "  : " & DataFullNew(rawresponse, DataGridView1)
                        End If
                    Else
                    End If

                    ' The status shows "count/position  : number" for every policy, including
                    ' those skipped or those whose reply lacked the expected keys.
                    Try
                        If Me.lblStatus.InvokeRequired Then
                            Me.lblStatus.Invoke(Sub() Me.lblStatus.Text = ff)
                        End If
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                End Try
            Next
        End If

    End Sub


#End Region

    ''' <summary>
    ''' "Update NB / FUP (By MPIN)": logs in with the agency's MPIN and downloads its policies.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        xLOGINTYPE = "MPIN"
        ' "N" sends any later OTP submit to BackgroundWorker1; this MPIN flow itself never uses
        ' it.
        xAddress = "N"
        PictureBox4.Visible = True
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' "Update NB / FUP (By OTP)": asks the portal for an OTP; the download runs when it is submitted
    ''' (Button51).
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        xLOGINTYPE = "OTP"
        xAddress = "N"
        ' The same ten-character date-of-birth check as Button13 applies. On failure only the
        ' status and a message box change.
        If Not xAgtdob.Length = 10 Then
            lblStatus.Text = "Please Check Your Date Of Birth...."
            MessageBox.Show("Please Check Your Date Of Birth....", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            PictureBox4.Visible = True
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' After an OTP request the OTP panel is shown; after a download the grid is shown again from the
    ''' database.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        PictureBox4.Visible = False
        If xLOGINTYPE = "OTP" Then
            ShowOtpRequestStatus()
        Else
            ' Runs after every MPIN or submit run, including those that ended early on a failed
            ' login.
            filldgv1newone()
        End If
    End Sub

    ''' <summary>After an OTP request: the OTP panel, or why no OTP was sent.</summary>
    Private Sub ShowOtpRequestStatus()
        ' An empty otpReference is treated as no OTP having been sent, so the panel stays hidden.
        If otpReference = "" Then
            lblStatus.Text = "OTP Not Sent, Check Mobile No./Date Of Birth...."
        Else
            lblStatus.Text = "Please Enter OTP...."
            Me.Panel3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' "Get MPIN": registers this machine with the portal for the agency's mobile number and the MPIN the
    ''' agent set with the insurer, and keeps them with the portal's appId and deviceId in AgencyMaster.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        ' The update below is keyed on the selected agency code, so without one no row could be
        ' matched.
        If GDComboAgencyCode.Text = "" Then
            MessageBox.Show("Please Select Agency Code.. ", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The prompt shows the stored mobile number as its default. Cancelling an InputBox returns
        ' "", which the next check treats as abandoning the registration.
        Dim xMob As String = InputBox("Mobile Number Registered With LIC", "Get MPIN", xMPINMob)
        Dim xPin As String = InputBox("MPIN", "Get MPIN")
        If xMob = "" Or xPin = "" Then Exit Sub
        ' The agent's date of birth is sent with the mobile number and MPIN.
        Dim res As String = GetMPIN(xMob, xPin, xAgtdob)
        Dim xAppId As String = GetJsonVal(res, "appId")
        ' A reply without appId is a failure. The portal's own message is shown when it has one,
        ' and a fixed text otherwise.
        If xAppId = "" Then
            Dim msg As String = GetJsonVal(res, "message")
            If msg = "" Then msg = "LIC Server Not Working This Time..."
            MessageBox.Show(msg, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim SqlConn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConnAgent)
        If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
        ' OleDb parameters are positional, so the AddWithValue calls must stay in the same order
        ' as the "?" marks.
        Dim SqlCommand As New System.Data.OleDb.OleDbCommand("update AgencyMaster set mpin=?, mobmpin=?, ukeynew=?, deviceid=? where AgencyCode=?", SqlConn)
        SqlCommand.Parameters.AddWithValue("?", xPin)
        SqlCommand.Parameters.AddWithValue("?", xMob)
        SqlCommand.Parameters.AddWithValue("?", xAppId)
        SqlCommand.Parameters.AddWithValue("?", GetJsonVal(res, "deviceId"))
        SqlCommand.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        SqlCommand.ExecuteNonQuery()
        SqlCommand.Dispose()
        SqlConn.Close()
        SqlConn.Dispose()
        ' The in-memory copies are updated to match the saved row, so this session uses the new
        ' MPIN, mobile, appId and deviceId without reloading AgencyMaster.
        xMPIN = xPin
        xMPINMob = xMob
        xUKey = xAppId
        xMatID = GetJsonVal(res, "deviceId")
        lblStatus.Text = "MPIN Saved...."
    End Sub
End Class
