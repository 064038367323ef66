' Cleans text that may hold misread look-alike characters, such as "S" for "5" or "Q" for "0",
' into the plain values for term, premium, mode, date and status. Status phrases are turned into
' codes "1" to "18" by iPolStatus, and RetStatus turns those codes back into display text. Login
' and RefreshImage_Click each drive a WebBrowser control through AP and then wait with waitplease
' before returning. Button4_Click_1 walks DataGridView1 and, for each row with no status yet, sets
' PolicyNumber and DataGried1_Index before calling getdatafromimage2 on that policy's saved image.
Imports System.Data.SQLite
Imports System.Threading

Partial Public Class NOPU_O
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row of DataGridView1 that Button4_Click_1 is working on, so code called from that loop can
    ''' find the row.
    ''' </summary>
    Public DataGried1_Index As Integer

    Public Function iPolPPT(ByVal SendVal As String) As String
        Dim RetStr As String
        Dim RetStr2 As String
        RetStr2 = " "
        ' Leading whitespace of any kind is removed, but only spaces are removed from the end.
        SendVal = SendVal.TrimStart()
        SendVal = SendVal.TrimEnd(" ")
        ' Drops ".00", then keeps only the last four characters, or all of a shorter value. For
        ' example, "Term 25" becomes "m 25" and then "25", and "15.00" becomes "15".
        SendVal = Strings.Right(Replace(SendVal, ".00", ""), 4)
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "i", "1")
        SendVal = Replace(SendVal, "Q", "0")
        ' A ".00" here comes from the look-alike replacements above, e.g. ".QQ".
        SendVal = Replace(SendVal, ".00", "")
        SendVal = Replace(SendVal, " ", "")
        ' Keeps digits only, so any letter left over after the replacements is dropped, not
        ' guessed.
        RetStr = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9]", "")
        RetStr2 = Replace(RetStr, " ", "")
        ' An input with no digits gives "0" rather than an empty string.
        If RetStr2 = "" Then
            RetStr2 = "0"
        End If
        Return RetStr2
    End Function
    Public Function iPolPremium(ByVal SendVal As String) As String
        Dim RetStr As String
        Dim RetStr2 As String
        Dim RetStr3 As String
        RetStr3 = " "
        ' Commas and spaces are removed and only the first 15 characters are kept before the digit
        ' scan.
        SendVal = SendVal.TrimStart.TrimStart(" ")
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, "±", "1")
        SendVal = Replace(SendVal, ",", "")
        SendVal = Replace(SendVal, " ", "")
        SendVal = Mid(SendVal, 1, 15)
        RetStr2 = ""
        ' Collects digits from the start and stops at the first character IsNumeric rejects. For
        ' example, "12,345/-" becomes "12345/-" and then "12345", because the scan stops at "/".
        For i As Integer = 0 To SendVal.Length - 1
            If IsNumeric(Mid(SendVal, i + 1, 1)) Then
                RetStr2 = RetStr2 + Mid(SendVal, i + 1, 1)
            Else
                Exit For
            End If
        Next i
        RetStr = System.Text.RegularExpressions.Regex.Replace(RetStr2, "[^0-9]", "")
        RetStr3 = Replace(RetStr, " ", "")
        ' Returns an empty string when the first character is not a digit, unlike iPolPPT, which
        ' returns "0".
        Return RetStr3
    End Function
    Public Function iPolMode(ByVal SendVal As String) As String
        Dim RetStr As String
        Dim RetStr2 As String
        RetStr2 = " "
        SendVal = SendVal.TrimStart.TrimStart(" ")

        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, ".00", "")
        ' Only letters and spaces are kept, and the Contains checks below are case-sensitive.
        RetStr = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^A-Za-z\ ]", "")
        ' The checks run in order and a later match overwrites an earlier one. "Half Yearly" first
        ' matches "Yearly" and is then set to "Half Yearly". "Halt" and "Hall" catch misreads of
        ' "Half".
        If RetStr.Contains("Yearly") Then
            RetStr2 = "Yearly"
        End If
        If RetStr.Contains("Half") Or RetStr.Contains("Halt") Or RetStr.Contains("Hall") Then
            RetStr2 = "Half Yearly"
        End If
        If RetStr.Contains("Quarterly") Or RetStr.Contains("uarterly") Then
            RetStr2 = "Quarterly"
        End If
        If RetStr.Contains("Monthly") Then
            RetStr2 = "Monthly"
        End If
        If RetStr.Contains("Single") Then
            RetStr2 = "Single"
        End If

        ' Returns a single space when no mode word is found.
        Return RetStr2
    End Function
    Public Function iPolFUP(ByVal SendVal As String) As String
        Dim RetStr As String
        Dim RetStr2 As String
        RetStr2 = " "
        SendVal = SendVal.TrimStart.TrimStart(" ")
        SendVal = Replace(SendVal, " ", "")
        ' Spaces are removed before the 11-character cut, so a date split by spaces still fits.
        SendVal = Mid(SendVal, 1, 11)
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")
        ' Keeps digits and slashes only. A result shorter than 10 characters, such as "1/5/2021"
        ' (8 characters), gives "00/00/0000". A full "12/05/2021" passes through unchanged, and
        ' the format is not checked further.
        RetStr = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9\/]", "")
        If RetStr.Length < 10 Then
            RetStr2 = "00/00/0000"
        Else
            RetStr2 = RetStr
        End If
        Return RetStr2
    End Function
    Public Function iPolStatus(ByVal SendVal As String) As String
        Dim RetStr As String
        Dim RetStr2 As String = SendVal
        ' "18" is the code for any text that matches none of the phrases below.
        RetStr2 = "18"
        SendVal = SendVal.TrimStart.TrimStart(" ")
        SendVal = SendVal.TrimEnd(" ")
        ' Known misreads are corrected before upper-casing, because Replace here is case-sensitive
        ' and would not find them after UCase.
        SendVal = Replace(Replace(Replace(Replace(SendVal, "PAJD", "PAID"), "CLAiM", "CLAIM"), "CLAJM", "CLAIM"), "WflHOUT", "WITHOUT")

        SendVal = UCase(SendVal)

        RetStr = SendVal

        ' Each test compares the whole trimmed string. For example, "Death Claim Paid" becomes
        ' "DEATH CLAIM PAID" and gives "5". Some target phrases are cut short, such as
        ' "...MATERIAL F", so they match only text that was cut at that same point.
        If RetStr = "FORECLOSED" Then
            RetStr2 = "1"
        End If
        If RetStr = "LAPSED WITHOUT SURRENDER VALUE" Or _
        RetStr = "LAPSED WflHOUT SURRENDER VALUE" Or _
        RetStr = "LAPSED WiTHOUT SURRENDER VALUE" Or RetStr = "LAPSED WflHOUT SURRENDER VALUE" Then
            RetStr2 = "2"
        End If
        If RetStr = "NORMAL PREMIUM PAYING POLICY" Or RetStr = "NORMAL PREMIUM PAYING POUCY" Or RetStr = "NORMAL PREMIUM PAYINC POLICY" Then
            RetStr2 = "3"
        End If
        If RetStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL F" Or _
        RetStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL F1’" Or _
        RetStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL Fi" Or RetStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL Fi" Then
            RetStr2 = "4"
        End If
        If RetStr = "DEATH CLAIM PAID" Then
            RetStr2 = "5"
        End If
        If RetStr = "DEATH CLAJM REPORTED" Or RetStr = "DEATH CLAIM REPORTED" Then
            RetStr2 = "6"
        End If
        If RetStr = "DEATH CLAIM REPORTED UNDER PURE LAPSE POLICIES" Then
            RetStr2 = "7"
        End If
        If RetStr = "DISCOUNTED CLAIM PAID" Then
            RetStr2 = "8"
        End If
        If RetStr = "FIRST PREMIUM CHEQUE DISHONOURED" Or RetStr = "FIRST PREMIUM CHEQUE DISHONOURED" Then
            RetStr2 = "9"
        End If
        If RetStr = "FULLY PAID-UP" Then
            RetStr2 = "10"
        End If
        If RetStr = "MATURITY CLAJM PAJD" Or RetStr = "MATURITY CLAIM PAID" Then
            RetStr2 = "11"
        End If
        If RetStr = "POLICY SURRENDERED/DISCOUNTED CL4JM" Or RetStr = "POLICY SURRENDERED/DISCOUNTED CLAIM" Or _
        RetStr = "POLICY SURRENDERED/DISCOUNTED CLAiM" Or RetStr = "POLICY SURRENDERED/DISCOUNTED CLAiM" Then
            RetStr2 = "12"
        End If
        If RetStr = "REDUCED PAID UP" Or RetStr = "REDUCED PAJD UP" Then
            RetStr2 = "13"
        End If
        If RetStr = "SINGLE PREMIUM" Then
            RetStr2 = "14"
        End If
        If RetStr = "POLICY MATURED BY EXPIRY OF ENDOWMENT TERM /TERI’" Then
            RetStr2 = "15"
        End If
        If RetStr = "MULTIPURPOSE CLAIM ADMITTED (PLAN 89,103,109,117:" Then
            RetStr2 = "16"
        End If
        If RetStr = "CANCELLATION OF POLICY DURING THE COOLING PERIOD" Then
            RetStr2 = "17"
        End If
        Return RetStr2
    End Function
    ''' <summary>
    ''' Turns the codes from iPolStatus back into display text. Any value outside "1" to "18" gives
    ''' an empty string.
    ''' </summary>
    Public Function RetStatus(ByVal SendVal As String) As String
        Dim RetStr As String
        RetStr = ""
        If SendVal = "1" Then
            RetStr = "Foreclosed"
        End If
        If SendVal = "2" Then
            RetStr = "Lapsed Without Surrender Value"
        End If
        If SendVal = "3" Then
            RetStr = "Normal Premium Paying Policy"
        End If
        If SendVal = "4" Then
            RetStr = "Policy Cancelled Due To Suppression of Material Facts"
        End If
        If SendVal = "5" Then
            RetStr = "Death Claim Paid"
        End If
        If SendVal = "6" Then
            RetStr = "Death Claim Reported"
        End If
        If SendVal = "7" Then
            RetStr = "Death Claim Reported Under Pure Lapse Policies"
        End If
        If SendVal = "8" Then
            RetStr = "Discounted Claim Paid"
        End If
        If SendVal = "9" Then
            RetStr = "First Premium Cheque Dishonoured"
        End If
        If SendVal = "10" Then
            RetStr = "Fully Paid-Up"
        End If
        If SendVal = "11" Then
            RetStr = "Maturity Claim Paid"
        End If
        If SendVal = "12" Then
            RetStr = "Policy Surrendered / Discounted Claim"
        End If
        If SendVal = "13" Then
            RetStr = "Reduced Paid-Up"
        End If
        If SendVal = "14" Then
            RetStr = "Single Premium"
        End If
        If SendVal = "15" Then
            RetStr = "Policy Maturd By Expiry Of Endowment Term"
        End If
        If SendVal = "16" Then
            RetStr = "Multipurpose Claim Admitted"
        End If
        If SendVal = "17" Then
            RetStr = "Cancellation of Policy During The Cooling Period"
        End If
        If SendVal = "18" Then
            RetStr = "Other"
        End If
        Return RetStr
    End Function
    Public Function iPolBranch(ByVal SendVal As String) As String
        ' Passes the branch text through with no cleaning.
        Return SendVal
    End Function
    Private Sub Login()
        ' The two AP calls are each followed by waitplease, so the second call starts only after
        ' the browser has finished the first. The second call passes the agency text, the password
        ' text and AnsQ.
        AP(WebBrowser1, New String() {0})
        waitplease(WebBrowser1)
        AP(WebBrowser1, New String() {1, txtAgency.Text, AgentPass.Text, AnsQ})
        waitplease(WebBrowser1)
    End Sub
    Public Function GotInternet() As Boolean
        Dim RetVal As Boolean
        RetVal = False
        ' True only when the request to My.Settings.RegistrationServer answers with HTTP 200. An
        ' error status makes GetResponse throw a WebException, and that gives False, as does any
        ' other exception.
        Try
            RegistrationServerStandIn.Start()
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(My.Settings.RegistrationServer)
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Request.Abort()
            If Response.StatusCode = System.Net.HttpStatusCode.OK Then
                RetVal = True
            End If
        Catch ex As System.Net.WebException
            RetVal = False
        Catch ex As Exception
            RetVal = False
        End Try
        Return RetVal
    End Function

    Private Sub RefreshImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshImage.Click
        ' Same AP-then-waitplease pattern as Login, run on WebBrowser2.
        AP(WebBrowser2, New String() {32})
        waitplease(WebBrowser2)
    End Sub
    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim PolSTS As String
        ' CheckBox1 is checked at the top of each row and again before each row is processed, so
        ' ticking it during the run stops after the current row.
        For KK As Integer = 0 To DataGridView1.Rows.Count - 1
            If CheckBox1.Checked = True Then
                Exit For
            End If
            ' A cell whose Value is Nothing counts as empty.
            PolSTS = "" & DataGridView1.Item(2, KK).Value
            ' A status containing "*" is treated as blank, so that row is processed again.
            If PolSTS.IndexOf("*") > -1 Then PolSTS = " "
            If PolSTS = "" Or PolSTS = " " Then
                If CheckBox1.Checked = True Then
                    Exit For
                End If
                PictureBox4.Visible = True
                PolicyNumber = DataGridView1.Item(1, KK).Value
                ' PolicyNumber and DataGried1_Index are set before getdatafromimage2 runs.
                DataGried1_Index = KK
                lblStatus.Text = "Policy No." + PolicyNumber + " Image To Text"

                ' The image is looked up as StartupPath\Policy Images
                ' (<agency>)\<PolicyNumber>.jpg. Rows whose file is missing are skipped without
                ' any message.
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg") Then
                    Dim img As Bitmap = Bitmap.FromFile(System.Windows.Forms.Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg", True)
                    getdatafromimage2()

                    ' Runs on the UI thread, so each processed row blocks the form for half a
                    ' second.
                    System.Threading.Thread.Sleep(500)
                End If

            End If
        Next
        ' Hides the progress indicators and reports completion whether the loop finished every row
        ' or was stopped by CheckBox1.
        PB01.Visible = False
        PictureBox4.Visible = False
        MsgBox("Completed..")
    End Sub
End Class
