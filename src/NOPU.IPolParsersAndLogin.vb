Imports Perfect_Agent_Plus.X
Imports System.Data.SQLite
Imports System.Net
Imports System.IO
Imports System.Threading.Thread
Imports System.Text.RegularExpressions
Imports PdfSharp
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Bitmap

Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    Public Function iPolPlan(SendVal As String) As String
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim finalPart As String = " "

        SendVal = SendVal.TrimEnd(" "c)
        ' Keeps only the last six characters. The input must be at least six characters long after
        ' trimming, or Substring throws. For example "  814.00" gives "814.00", then "814".
        SendVal = SendVal.Substring(SendVal.Length - 6)
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, ".00", "")
        retStr = Regex.Replace(SendVal, "[^0-9]", "")
        finalPart = Replace(retStr, " ", "")
        If finalPart = "" Then
            finalPart = "0"
        End If
        Return finalPart
    End Function

    Public Function iPolTerm(SendVal As String) As String 'iPolTerm
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim finalPart As String = " "

        SendVal = SendVal.TrimStart(" "c)
        ' Only the first three characters are read, e.g. "iS yrs" gives "iS " and then "15".
        SendVal = Mid(SendVal, 1, 3)
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "i", "1")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, ".00", "")
        retStr = Regex.Replace(SendVal, "[^0-9]", "")
        finalPart = Replace(retStr, " ", "")

        ' A term read as a lone "0" is returned as "10". Empty input still falls back to "0" on
        ' the next line.
        If finalPart = "0" Then finalPart = "10"
        If finalPart = "" Then finalPart = "0"

        Return finalPart
    End Function

    Public Function iPolPPT(SendVal As String) As String
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim finalPart As String = " "

        SendVal = SendVal.TrimEnd(" "c)
        ' Drops ".00", then keeps the last four characters, or all of a shorter value.
        SendVal = Strings.Right(Replace(SendVal, ".00", ""), 4)
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "i", "1")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, ".00", "")
        SendVal = Replace(SendVal, " ", "")
        retStr = Regex.Replace(SendVal, "[^0-9]", "")
        finalPart = Replace(retStr, " ", "")

        If finalPart = "" Then finalPart = "0"

        Return finalPart
    End Function
    Public Function iPolPremium(SendVal As String) As String 'iPolPremium
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim retiStr As String
        Dim finalPart As String = " "
        Dim I As Integer

        SendVal = SendVal.TrimStart(" "c)

        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")

        SendVal = Replace(SendVal, "±", "1")
        SendVal = Replace(SendVal, ",", "")
        SendVal = Replace(SendVal, " ", "")

        ' Only the leading run of digits within the first 15 characters is kept, so a decimal
        ' point ends it: "12,345.60" gives "12345". If the first character is not a digit, the
        ' result is "" rather than "0".
        SendVal = Mid(SendVal, 1, 15)
        retiStr = ""
        For I = 0 To SendVal.Length - 1
            If IsNumeric(Mid(SendVal, I + 1, 1)) Then
                retiStr = retiStr + Mid(SendVal, I + 1, 1)
            Else
                Exit For
            End If
        Next
        retStr = Regex.Replace(retiStr, "[^0-9]", "")
        finalPart = Replace(retStr, " ", "")
        Return finalPart
    End Function

    Public Function iPolMode(SendVal As String) As String 'iPolMode
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim finalPart As String = " "

        SendVal = SendVal.TrimStart(" "c)

        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, ".00", "")
        retStr = Regex.Replace(SendVal, "[^A-Za-z\ ]", "")

        ' Later matches override earlier ones. "Half Yearly" also contains "Yearly", so the Half
        ' check must stay after this one. If nothing matches, the result is " ".
        If retStr.Contains("Yearly") Then finalPart = "Yearly"
        If retStr.Contains("Half") Or retStr.Contains("Halt") Or retStr.Contains("Hall") Then finalPart = "Half Yearly"
        If retStr.Contains("Quarterly") Or retStr.Contains("uarterly") Then finalPart = "Quarterly"
        If retStr.Contains("Monthly") Then finalPart = "Monthly"
        If retStr.Contains("Single") Then finalPart = "Single"

        Return finalPart
    End Function
    Public Function iPolFUP(SendVal As String) As String 'iPolFUP
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim finalPart As String = " "

        SendVal = SendVal.TrimStart(" "c)

        SendVal = Replace(SendVal, " ", "")

        SendVal = Mid(SendVal, 1, 11)
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")

        retStr = Regex.Replace(SendVal, "[^0-9\/]", "")
        ' Spaces were removed earlier, so "01 / 02 / 2020" still qualifies. Anything with fewer
        ' than ten digits and slashes becomes "00/00/0000".
        If retStr.Length < 10 Then
            finalPart = "00/00/0000"
        Else
            finalPart = retStr
        End If


        Return finalPart
    End Function
    Public Function iPolStatus(SendVal As String) As String 'iPolStatus
        SendVal = SendVal.TrimStart
        Dim retStr As String
        Dim finalPart As String = SendVal

        SendVal = SendVal.TrimStart(" "c)
        SendVal = SendVal.TrimEnd(" "c)
        SendVal = Replace(SendVal, "PAJD", "PAID")
        SendVal = Replace(SendVal, "CLAiM", "CLAIM")
        SendVal = Replace(SendVal, "CLAJM", "CLAIM")
        SendVal = Replace(SendVal, "WflHOUT", "WITHOUT")
        ' Upper-casing happens after the misread fixes, so those fixes see the original case.
        SendVal = UCase(SendVal)
        retStr = SendVal

        ' Only an exact whole-string match sets a code. Anything else becomes 18, which RetStatus
        ' shows as "Other".
        finalPart = "18"
        If retStr = "FORECLOSED" Then finalPart = "1"
        If retStr = "LAPSED WITHOUT SURRENDER VALUE" Or retStr = "LAPSED WflHOUT SURRENDER VALUE" Or retStr = "LAPSED WiTHOUT SURRENDER VALUE" Or retStr = "LAPSED WflHOUT SURRENDER VALUE" Then finalPart = "2"
        If retStr = "NORMAL PREMIUM PAYING POLICY" Or retStr = "NORMAL PREMIUM PAYING POUCY" Or retStr = "NORMAL PREMIUM PAYINC POLICY" Then finalPart = "3"
        If retStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL F" Or retStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL F1’" Or retStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL Fi" Or retStr = "POLICY CANCELLED DUE TO SUPPRESSION OF MATERIAL Fi" Then finalPart = "4"
        If retStr = "DEATH CLAIM PAID" Then finalPart = "5"
        If retStr = "DEATH CLAJM REPORTED" Or retStr = "DEATH CLAIM REPORTED" Then finalPart = "6"
        If retStr = "DEATH CLAIM REPORTED UNDER PURE LAPSE POLICIES" Then finalPart = "7"
        If retStr = "DISCOUNTED CLAIM PAID" Then finalPart = "8"
        If retStr = "FIRST PREMIUM CHEQUE DISHONOURED" Or retStr = "FIRST PREMIUM CHEQUE DISHONOURED" Then finalPart = "9"
        If retStr = "FULLY PAID-UP" Then finalPart = "10"
        If retStr = "MATURITY CLAJM PAJD" Or retStr = "MATURITY CLAIM PAID" Then finalPart = "11"
        If retStr = "POLICY SURRENDERED/DISCOUNTED CL4JM" Or retStr = "POLICY SURRENDERED/DISCOUNTED CLAIM" Or retStr = "POLICY SURRENDERED/DISCOUNTED CLAiM" Or retStr = "POLICY SURRENDERED/DISCOUNTED CLAiM" Then finalPart = "12"
        If retStr = "REDUCED PAID UP" Or retStr = "REDUCED PAJD UP" Then finalPart = "13"
        If retStr = "SINGLE PREMIUM" Then finalPart = "14"
        If retStr = "POLICY MATURED BY EXPIRY OF ENDOWMENT TERM /TERI’" Then finalPart = "15"
        If retStr = "MULTIPURPOSE CLAIM ADMITTED (PLAN 89,103,109,117:" Then finalPart = "16"
        If retStr = "CANCELLATION OF POLICY DURING THE COOLING PERIOD" Then finalPart = "17"

        Return finalPart
    End Function
    ''' <summary>
    ''' Turns the codes from iPolStatus back into text, so both lists must stay in step. An unknown
    ''' code returns "".
    ''' </summary>
    Public Function RetStatus(SendVal As String) As String
        Dim retStr As String = ""
        If SendVal = "1" Then retStr = "Foreclosed"
        If SendVal = "2" Then retStr = "Lapsed Without Surrender Value"
        If SendVal = "3" Then retStr = "Normal Premium Paying Policy"
        If SendVal = "4" Then retStr = "Policy Cancelled Due To Suppression of Material Facts"
        If SendVal = "5" Then retStr = "Death Claim Paid"
        If SendVal = "6" Then retStr = "Death Claim Reported"
        If SendVal = "7" Then retStr = "Death Claim Reported Under Pure Lapse Policies"
        If SendVal = "8" Then retStr = "Discounted Claim Paid"
        If SendVal = "9" Then retStr = "First Premium Cheque Dishonoured"
        If SendVal = "10" Then retStr = "Fully Paid-Up"
        If SendVal = "11" Then retStr = "Maturity Claim Paid"
        If SendVal = "12" Then retStr = "Policy Surrendered / Discounted Claim"
        If SendVal = "13" Then retStr = "Reduced Paid-Up"
        If SendVal = "14" Then retStr = "Single Premium"
        If SendVal = "15" Then retStr = "Policy Maturd By Expiry Of Endowment Term"
        If SendVal = "16" Then retStr = "Multipurpose Claim Admitted"
        If SendVal = "17" Then retStr = "Cancellation of Policy During The Cooling Period"
        If SendVal = "18" Then retStr = "Other"
        Return retStr
    End Function
    ''' <summary>
    ''' Returns the input unchanged.
    ''' </summary>
    Public Function iPolBranch(SendVal As String) As String


        Return SendVal
    End Function
    Private Sub Login()
        AP(WebBrowser1, 0)
        ' Each AP call is followed by waitplease on the same browser before the next step. AnsQ is
        ' filled by WebBrowser5_DocumentCompleted.
        waitplease(WebBrowser1)
        AP(WebBrowser1, 1, txtAgency.Text, AgentPass.Text, AnsQ)
        waitplease(WebBrowser1)
    End Sub
    ''' <summary>
    ''' Returns True only for an HTTP 200 reply. Any exception gives False.
    ''' </summary>
    Public Function GotInternet() As Boolean
        Dim rVal As Boolean = False
        Dim ourSite As HttpWebRequest
        Dim serverResponse As HttpWebResponse
        Try
            RegistrationServerStandIn.Start()
            ourSite = CType(WebRequest.Create(My.Settings.RegistrationServer), HttpWebRequest)
            serverResponse = CType(ourSite.GetResponse(), HttpWebResponse)
            ourSite.Abort()
            If serverResponse.StatusCode = HttpStatusCode.OK Then rVal = True
        Catch ex As WebException
            rVal = False
        Catch ex As Exception
            rVal = False
        End Try

        Return rVal

    End Function
    Private Sub RefreshImage_Click(sender As Object, e As EventArgs) Handles RefreshImage.Click
        ' The image is shown to the user in CaptchaPanel.
        PictureBox7.Image = LoadImageWithReferer("https://customer.onlinelic.in/LICEPS/Captcha.jpeg")
        CaptchaPanel.Visible = True
    End Sub
    Private Sub RefreshImage2_Click(sender As Object, e As EventArgs) Handles RefreshImage2.Click
        CapImage2.Image = LoadImageWithReferer("https://customer.onlinelic.in/LICEPS/Captcha.jpeg")
        CaptchaPanel2.Visible = True
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim CellValue As String
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            ' CheckBox1 is checked both here and inside the row, so ticking it stops the run
            ' before the next row.
            If CheckBox1.Checked = True Then
                Exit For
            End If
            ' Column 2 with no value, or with a "*" in it, counts as empty.
            CellValue = "" & DataGridView1.Item(2, i).Value
            If CellValue.IndexOf("*") > -1 Then CellValue = " "
            If CellValue = "" Or CellValue = " " Then
                If CheckBox1.Checked = True Then
                    Exit For
                End If
                PictureBox4.Visible = True
                PolicyNumber = DataGridView1.Item(1, i).Value
                ' PolicyNumber and DataGried1_Index are set before SaveData is called.
                DataGried1_Index = i
                lblStatus.Text = "Policy No." & PolicyNumber & " Image To Text"
                ' Only rows with a matching jpg in the "Policy Images (agency)" folder are saved.
                ' Others are skipped silently.
                If System.IO.File.Exists(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg") = True Then
                    Dim Image1 As System.Drawing.Bitmap = Bitmap.FromFile(Path.Combine(Application.StartupPath, "Policy Images (" & txtAgency.Text & ")", PolicyNumber & ".jpg"), True)
                    SaveData()
                    ' Sleep runs on the UI thread, so the form is unresponsive for half a second
                    ' per saved row.
                    System.Threading.Thread.Sleep(500)
                Else
                End If
            End If
        Next
        PB01.Visible = False
        PictureBox4.Visible = False
        MsgBox("Completed..")
    End Sub

    Private Sub WebBrowser5_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser5.DocumentCompleted
        ' A page containing this text is treated as the login page. Its 13px spans, other than the
        ' UserName and Password labels, hold the security question.
        If WebBrowser5.DocumentText.Contains("{actionForm.userName}") Then
            For Each item As HtmlElement In WebBrowser5.Document.GetElementsByTagName("span")
                Dim src As String = item.OuterHtml
                If src.Contains("13px") Then
                    Dim spanText As String = item.InnerText
                    If spanText = "UserName:" Or spanText = "Password:" Then
                    Else
                        Dim qtext As String = item.InnerText
                        qtext = Replace(qtext, "<BR>", "")
                        qtext = Replace(qtext, "<br>", "")
                        qtext = Replace(qtext, "nbsp", "")
                        qtext = Replace(qtext, "/", "*")
                        ' Keeps letters, digits and : , + ( ) * - /. The ")-*" range covers only
                        ' ')' and '*'. Spaces and all other characters are removed.
                        qtext = Regex.Replace(qtext, "[^A-Za-z0-9:,+()-*\-/]", "")
                        qtext = Replace(qtext, "*", "/")
                        ' If several spans qualify, the last one sets AnsQ.
                        AnsQ = Answers(qtext)
                    End If
                End If
            Next
        Else
        End If

        ' The certificate is recognised by this exact span text.
        If WebBrowser5.DocumentText.Contains("<span>PREMIUM PAID CERTIFICATE") Then
            Dim cnt As Integer = 0
            Dim pName, PolNo, pPlan, pTerm, pPPT, pDate, pPremium, Pmode As String
            pName = ""
            PolNo = ""
            pPlan = ""
            pTerm = ""
            pPPT = ""
            pDate = ""
            pPremium = ""
            Pmode = ""
            Dim items = WebBrowser5.Document.GetElementsByTagName("span")
            ' Fields are taken by position. The 1st to 8th "displayTableData" spans are name,
            ' policy number, plan, term, PPT, date, premium and mode, so any change in their order
            ' on the page shifts every field.
            For Each element As HtmlElement In items
                If element.GetAttribute("className") = "displayTableData" Then
                    cnt = cnt + 1
                    If cnt = 1 Then
                        pName = element.GetAttribute("InnerText").Replace("  ", " ")
                    End If
                    If cnt = 2 Then
                        PolNo = element.GetAttribute("InnerText").Replace(" ", "")
                    End If
                    If cnt = 3 Then
                        pPlan = element.GetAttribute("InnerText").Replace(" ", "")
                    End If
                    If cnt = 4 Then
                        pTerm = element.GetAttribute("InnerText").Replace(" ", "")
                    End If
                    If cnt = 5 Then
                        pPPT = element.GetAttribute("InnerText").Replace(" ", "")
                    End If
                    If cnt = 6 Then
                        pDate = element.GetAttribute("InnerText").Replace(" ", "")
                    End If
                    If cnt = 7 Then
                        ' For example "12,345.00" becomes "12345".
                        pPremium = element.GetAttribute("InnerText").Replace(" ", "").Replace(",", "").Replace(".00", "")
                    End If
                    If cnt = 8 Then
                        ' A "HLY" code becomes "Half-Yearly" here, while iPolMode returns "Half
                        ' Yearly", so column 10 can hold either form.
                        Pmode = element.GetAttribute("InnerText").Replace("YLY", "Yearly").Replace("HLY", "Half-Yearly").Replace("QLY", "Quarterly").Replace("MLY", "Monthly").Replace("SGL", "Single")
                    End If
                End If
            Next
            Dim FromDueDate, pTermN, FUP As String
            For X As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Every row with this policy number is updated, not only the first.
                If DataGridView1.Rows.Item(X).Cells(1).Value = PolNo Then
                    FromDueDate = pDate
                    pTermN = pTerm
                    ' For plans 149 and 815 the end date uses the premium paying term instead of
                    ' the policy term.
                    If pPlan = "149" Or pPlan = "815" Then pTermN = pPPT
                    ' The end date adds the term in years to the four-digit year at characters 7
                    ' to 10 and keeps the first six characters, e.g. "15/03/2010" with term "20"
                    ' gives "15/03/2030". Convert.ToInt32 throws if either part is not a number.
                    FUP = Mid(FromDueDate, 1, 6) & Convert.ToString(Convert.ToInt32(Mid(FromDueDate, 7, 4)) + Convert.ToInt32(pTermN))
                    DataGridView1.Rows.Item(X).Cells(2).Value = pName
                    DataGridView1.Rows.Item(X).Cells(3).Value = pDate
                    DataGridView1.Rows.Item(X).Cells(4).Value = FUP
                    DataGridView1.Rows.Item(X).Cells(6).Value = pPlan
                    DataGridView1.Rows.Item(X).Cells(7).Value = pTerm
                    DataGridView1.Rows.Item(X).Cells(8).Value = pPPT
                    DataGridView1.Rows.Item(X).Cells(9).Value = pPremium
                    DataGridView1.Rows.Item(X).Cells(10).Value = Pmode
                    ' Column 14 and the last saved value are reset to "0".
                    DataGridView1.Rows.Item(X).Cells(14).Value = "0"
                    ' The values follow grid columns 1, 2, 3, 4, 6 to 10 and 14, in that order.
                    Dim SQLData() As String = {PolNo, pName, pDate, FUP, pPlan, pTerm, pPPT, pPremium, Pmode, "0"}
                    UP_2(SQLData)
                    ' Red text marks rows filled from a certificate.
                    DataGridView1.Rows.Item(X).Cells(2).Style.ForeColor = Color.Red
                    DataGridView1.FirstDisplayedScrollingRowIndex = X
                End If
            Next

        End If
        PictureBox4.Visible = False
    End Sub

    Private Sub txtCaptcha_TextChanged(sender As Object, e As EventArgs) Handles txtCaptcha.TextChanged
    End Sub
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' On the login page, the security question (a 13px span other than the UserName and Password
    ''' labels) is answered into AnsQ, which Login sends with step 1.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        PictureBox4.Visible = False
        If WebBrowser1.DocumentText.Contains("{actionForm.userName}") Then
            For Each item As HtmlElement In WebBrowser1.Document.GetElementsByTagName("span")
                If item.OuterHtml.Contains("13px") AndAlso Not (item.InnerText = "UserName:" Or item.InnerText = "Password:") Then
                    Dim qtext As String = Replace(Replace(Replace(item.InnerText, "<BR>", ""), "<br>", ""), "nbsp", "")
                    qtext = Replace(qtext, "/", "*")
                    qtext = Regex.Replace(qtext, "[^A-Za-z0-9:,+()-*\-/]", "")
                    qtext = Replace(qtext, "*", "/")
                    AnsQ = Answers(qtext)
                End If
            Next
        End If
    End Sub
End Class
