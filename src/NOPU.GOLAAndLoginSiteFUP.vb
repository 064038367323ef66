' Parses four lines of recognised text into a policy record, and drives WebBrowser1 through a
' portal login and a month-by-month search whose result pages update the grid and the database.
' GOLA reads a name, a term pair, an amount and a date, using NumOnly and NumOnlyTerm to strip
' non-digits. LoginSiteFUP logs in, stops if an OTP page appears, then walks twelve months and
' each result page, calling InsertComm on each. InsertComm takes the policy and FUP values from
' each table row and passes them to InsertFUP (grid) and InsertNewFUP (NewPolicyMaster table).
' InsertFUP sets DataGried1_Index_2, which InsertComm then uses to scroll the grid.
Imports Perfect_Agent_Plus.X
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index of the last grid row InsertFUP matched; InsertComm scrolls to it, so it keeps its
    ''' previous value (initially 0) when nothing matches.
    ''' </summary>
    Public DataGried1_Index_2 As Integer
    ''' <summary>
    ''' Connection string for InsertNewFUP, taken from m.strConnAgent when the form is created.
    ''' </summary>
    Public strConnAgent As String = m.strConnAgent

    ''' <summary>
    ''' Its text is passed with txtAgency.Text as login data in FirstImage and LoginSiteFUP.
    ''' </summary>
    Friend WithEvents AgentPass As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns five strings: name, Term1, Term2, amount and date. A missing line leaves its
    ''' defaults: "" for the name, "0" for terms and amount, "00/00/0000" for the date.
    ''' </summary>
    Private Function GOLA(ByVal TextFrom As String) As String()
        Dim FunString(4) As String
        ' The control is used only to split the text into Lines.
        Dim RichTextBox1 As New RichTextBox

        RichTextBox1.Text = TextFrom

        Dim x As String = ""
        Dim Term1 As String = "0"
        Dim Term2 As String = "0"
        Dim PAmm As String = "0"
        Dim Datex As String = "00/00/0000"


        Dim T1 As String = ""
        Dim T2 As String = ""
        Dim T3 As String = ""
        Dim T4 As String = ""

        If RichTextBox1.Lines.Length > 0 Then
            T1 = RichTextBox1.Lines(0)
        End If

        If RichTextBox1.Lines.Length > 1 Then
            T2 = RichTextBox1.Lines(1)
        End If

        If RichTextBox1.Lines.Length > 2 Then
            T3 = RichTextBox1.Lines(2)
        End If

        If RichTextBox1.Lines.Length > 3 Then
            T4 = RichTextBox1.Lines(3)
        End If
        Dim STRINGTEXT As String = ""

        Dim partnameTP As String = ""
        Dim top2 As String = ""
        Dim top1 As String = ""


        If RichTextBox1.Lines.Length > 0 Then
            ' With a comma, the text up to the first comma is dropped, e.g. "12,John Doe 5"
            ' becomes "John Doe 5" and then "John Doe" once digits are removed and trimmed.
            If T1.IndexOf(",") > -1 Then

                partnameTP = T1
                STRINGTEXT = partnameTP.Split(",")(0)
                partnameTP = Replace(T1, STRINGTEXT & ",", "")

                Dim noo As String = String.Empty
                Dim i As Integer
                For i = 0 To partnameTP.Length - 1
                    ' Each single character is tested, so every digit is removed from the name.
                    If Not IsNumeric(partnameTP.Substring(i, 1)) Then
                        noo = noo + partnameTP.Substring(i, 1)
                    End If
                Next

                partnameTP = noo
                partnameTP = Replace(partnameTP, "•", "")
                partnameTP = partnameTP.Trim()
                partnameTP = Replace(partnameTP, "’", "")
                partnameTP = Replace(partnameTP, "'", "")

                x = partnameTP

            Else
                partnameTP = T1
                Dim noo As String = String.Empty
                Dim i As Integer
                For i = 0 To partnameTP.Length - 1
                    If Not IsNumeric(partnameTP.Substring(i, 1)) Then
                        noo = noo + partnameTP.Substring(i, 1)
                    End If
                Next

                partnameTP = noo
                partnameTP = Replace(partnameTP, "•", "")
                partnameTP = partnameTP.Trim()
                partnameTP = Replace(partnameTP, "’", "")
                partnameTP = Replace(partnameTP, "'", "")
                x = partnameTP
            End If


        End If

        If RichTextBox1.Lines.Length > 1 Then
            Dim myText2 As String = T2
            ' Letter O is turned into zero before filtering. For example, "15 (2O)" becomes
            ' "15(20" through NumOnlyTerm, then "15/20", so Term1 is "15" and Term2 is "20".
            ' Without "(", Term2 stays "0".
            myText2 = Replace(myText2, "O", "0")
            myText2 = Replace(myText2, "o", "0")
            myText2 = NumOnlyTerm(myText2)

            myText2 = Replace(myText2, "(", "/")

            top2 = myText2.Split("/")(0)
            If top2 = "" Then
                top2 = "0"
            End If

            If myText2.Split("/").Length > 1 Then
                top1 = myText2.Split("/")(1)
            End If
            If top1 = "" Then
                top1 = "0"
            End If

            Term1 = top2
            Term2 = top1

        End If

        If RichTextBox1.Lines.Length > 2 Then
            Dim myText3 As String = T3
            myText3 = Replace(myText3, "O", "0")
            myText3 = Replace(myText3, "o", "0")
            ' ".00" is removed before the digits are kept. For example, "5,OOO.OO" becomes
            ' "5,000.00", then "5,000", then "5000".
            myText3 = Replace(myText3, ".00", "")
            PAmm = NumOnly(myText3)

        End If

        If RichTextBox1.Lines.Length > 3 Then
            Dim myText4 As String = T4
            myText4 = Replace(myText4, "O", "0")
            myText4 = Replace(myText4, "o", "0")
            myText4 = NumOnly(myText4)
            ' Fewer than eight digits gives the default date. Otherwise the first eight are used,
            ' e.g. "12-05-2023" becomes "12052023" and then "12/05/2023".
            If myText4.Length < 8 Then
                myText4 = "00/00/0000"
            Else
                myText4 = Mid(myText4, 1, 2) & "/" & Mid(myText4, 3, 2) & "/" & Mid(myText4, 5, 4)
            End If

            Datex = myText4
        End If

        FunString(0) = x
        FunString(1) = Term1
        FunString(2) = Term2
        FunString(3) = PAmm
        FunString(4) = Datex
        GOLA = FunString

    End Function

    ''' <summary>
    ''' Keeps only the digits 0-9 and returns "0" instead of an empty string, so callers always get
    ''' a value.
    ''' </summary>
    Friend Shared Function NumOnly(ByVal initialString As String) As String
        Dim numericOnly As New Regex("[^0-9]")
        Dim numbers As String = numericOnly.Replace(initialString, String.Empty)
        If numbers = "" Then
            numbers = "0"
        End If
        NumOnly = numbers
    End Function
    ''' <summary>
    ''' Like NumOnly but also keeps "(", which GOLA turns into "/" to split the two terms.
    ''' </summary>
    Private Function NumOnlyTerm(ByVal initialString As String) As String
        Dim numericOnly As New Regex("[^0-9(]")
        Dim numbers As String = numericOnly.Replace(initialString, String.Empty)
        If numbers = "" Then
            numbers = "0"
        End If
        NumOnlyTerm = numbers
    End Function
    ''' <summary>
    ''' Calls AP with step codes "0", "1", "13" and "14" in that order, with waitplease after each.
    ''' The login values go with "1" and PolicyNumber goes with "14".
    ''' </summary>
    Private Sub FirstImage()

        AP(WebBrowser1, "0")

        waitplease(WebBrowser1)
        AP(WebBrowser1, "1", txtAgency.Text, AgentPass.Text, AnsQ)
        waitplease(WebBrowser1)

        AP(WebBrowser1, "13")

        waitplease(WebBrowser1)

        AP(WebBrowser1, "14", PolicyNumber)

        waitplease(WebBrowser1)


    End Sub
    ''' <summary>
    ''' Repeats only the last step of FirstImage, so FirstImage must have run first.
    ''' </summary>
    Private Sub NextImage()
        AP(WebBrowser1, "14", PolicyNumber)
        waitplease(WebBrowser1)

    End Sub
    Private Sub LoginSiteFUP()
        Dim xxx As String = ""
        Dim QaE As String = ""
        lblStatus.Text = "Try To Login...."
        X.AP("N", WebBrowser1, "20001")
        waitplease(WebBrowser1)
        ' Only when the login page holds that marker, every span styled 13px other than the two
        ' field labels is cleaned and passed to Answers. The last such span sets QaE.
        If WebBrowser1.DocumentText.Contains("{actionForm.userName}") Then

            For Each sssd In WebBrowser1.Document.GetElementsByTagName("span")
                Dim element As HtmlElement = sssd

                Dim str234 As String = element.OuterHtml
                If str234.Contains("13px") Then
                    Dim sup As String = element.InnerText
                    If sup <> "UserName:" And sup <> "Password:" Then
                        sup = element.InnerText
                        sup = Replace(sup, "<BR>", "")
                        sup = Replace(sup, "<br>", "")
                        sup = Replace(sup, "nbsp", "")
                        ' "/" is swapped to "*" for the filter and restored after. The class keeps
                        ' letters, digits and : , + ( ) * - /.
                        sup = Replace(sup, "/", "*")
                        sup = Regex.Replace(sup, "[^A-Za-z0-9:,+()-*\-/]", "")
                        sup = Replace(sup, "*", "/")
                        QaE = Answers(sup)
                    End If
                End If

            Next
        End If
        X.AP("N", WebBrowser1, "20002", txtAgency.Text, AgentPass.Text, QaE)
        waitplease(WebBrowser1)
        ' An OTP page ends the routine before any search, leaving the status message shown.
        If WebBrowser1.DocumentText.Contains("OTP") Then
            lblStatus.Text = "Please Check Your Mail For OTP...."
            MessageBox.Show("Please Check Your Mail For OTP....", _
           "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        lblStatus.Text = "Portal Login...."
        X.AP("N", WebBrowser1, "20003")
        waitplease(WebBrowser1)
        ' These substrings rely on Today.ToString starting with a day/month/year form. For
        ' example, "15/03/2024 ..." gives QD "01/03/2024" and Date2 "01/09/2024".
        Dim Date1 As String = Today.ToString.Replace("-", "/")
        Dim QD As String = "01/" & Date1.Substring(3, 7)
        Dim Date2 As String = "01/" & Today.AddMonths(6).ToString.Substring(3, 7)


        X.AP("N", WebBrowser1, "20004", QD, Date2, QD)
        waitplease(WebBrowser1)

        lblStatus.Text = "Search FUP...."

        ' For March, "03" gives 3+1-2 = 2. Year_ prefixes "1" to the two-digit year, so 2024 gives
        ' 124.
        Dim Mon_ As Integer = Val(Date1.ToString.Substring(3, 2)) + 1 - 2
        Dim Year_ As Integer = Val("1" & Date1.ToString.Substring(8, 2))

        ' Twelve months are searched from the start month. After Mon_ 11 it wraps to 0 and Year_
        ' rises by one.
        For i As Integer = 0 To 11
            X.AP("N", WebBrowser1, "20005", Mon_, Year_)
            waitplease(WebBrowser1)
            If WebBrowser1.DocumentText.Contains("Next Due Date</span>") Then
                InsertComm()
                lblStatus.Text = "Part :" & i + 1 & "/1"
                xxx = "1"

                ' The page count is the text of the last "pagingLabel" span. It stays "1" if none
                ' is found, so the paging loop does not run. CInt needs that text to be a whole
                ' number.
                For Each bdrck In WebBrowser1.Document.GetElementsByTagName("span")
                    Dim dsdc As HtmlElement = bdrck
                    If dsdc.GetAttribute("className") = "pagingLabel" Then
                        xxx = dsdc.InnerText
                    End If

                Next

                For pb As Integer = 2 To CInt(xxx)
                    X.AP("N", WebBrowser1, "20006", pb)
                    waitplease(WebBrowser1)
                    lblStatus.Text = "Part :" & i + 1 & "/" & pb
                    If WebBrowser1.DocumentText.Contains("Next Due Date</span>") Then
                        InsertComm()
                    End If
                Next
            End If
            Mon_ = Mon_ + 1
            If Mon_ > 11 Then
                Mon_ = 0
                Year_ = Year_ + 1
            End If
        Next
        lblStatus.Text = "Complated...."
    End Sub
    ''' <summary>
    ''' Acts only when both the "Commission Calendar" and "Next Due Date" headings are on the page.
    ''' </summary>
    Sub InsertComm()

        If WebBrowser1.DocumentText.Contains("Commission Calendar</span>") Then
            Dim Master_ As Integer = 0
            Dim i As Integer = 0
            Dim xxx As Integer = 0
            If WebBrowser1.DocumentText.Contains("Next Due Date</span>") Then

                Dim PP As String = ""
                Dim T_ As String = ""

                Dim T1 As String = ""
                Dim T2 As String = ""

                Dim MT As String = ""


                Dim Ta As String = ""
                Dim Tb As String = ""

                Dim Tc As String = ""
                Dim Tud As String = ""
                Dim Tddte As String = ""


                For Each sssd In WebBrowser1.Document.GetElementsByTagName("span")
                    Dim element As HtmlElement = sssd

                    ' Each group of ten "displayTableData" spans is treated as one row. The 2nd
                    ' span is the policy and the 10th is its FUP, and the counter resets after
                    ' each row.
                    If element.GetAttribute("className") = "displayTableData" Then
                        xxx = xxx + 1
                        If xxx = 2 Then
                            PP = element.InnerText
                        End If
                        If xxx = 10 Then
                            T1 = element.InnerText
                        End If
                        If xxx = 10 Then

                            PB01.Visible = True
                            PB01.PerformStep()

                            ' Resetting at 100 lets the bar keep cycling across many rows.
                            If PB01.Value = 100 Then
                                PB01.Value = 0
                            End If

                            InsertFUP(PP, T1)
                            InsertNewFUP(PP, T1)

                            PP = ""
                            T1 = ""
                            xxx = 0
                        End If

                    End If
                Next

            End If

        End If

        DataGridView1.FirstDisplayedScrollingRowIndex = DataGried1_Index_2
        PB01.Visible = False
    End Sub

    ''' <summary>
    ''' Compares column 1 with the policy. Every matching row gets xFUP in column 11 in red, and the
    ''' last match sets DataGried1_Index_2.
    ''' </summary>
    Public Sub InsertFUP(ByVal xPol As String, ByVal xFUP As String)
        For x As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(x).Cells(1).Value = xPol Then
                DataGried1_Index_2 = x
                DataGridView1.Rows(x).Cells(11).Value = xFUP
                DataGridView1.Rows(x).Cells(11).Style.ForeColor = Color.Red

            End If
        Next
    End Sub
    ''' <summary>
    ''' Updates only when FindIfPolicyMasterExists returns True for the policy.
    ''' </summary>
    Private Sub InsertNewFUP(ByVal POLICY As String, ByVal FUPs As String)
        Dim sSQL As String
        Dim oConn As OleDbConnection

        If FindIfPolicyMasterExists(POLICY) = True Then
            sSQL = "update NewPolicyMaster set FUP=? Where PolicyNumber=?"

            oConn = New OleDbConnection(strConnAgent)
            Try
            If oConn.State = ConnectionState.Closed Then
                oConn.Open()
            End If
            Dim oCmd As New OleDbCommand(sSQL, oConn)
            ' OleDb binds "?" by position, so FUP must be added before PolicyNumber; the names are
            ' not used for matching. Nothing is sent as "".
            oCmd.Parameters.AddWithValue("@FUP", If(FUPs, ""))
            oCmd.Parameters.AddWithValue("@PolicyNumber", If(POLICY, ""))
            oCmd.ExecuteNonQuery()
            Finally
            oConn.Close()
            oConn.Dispose()
            End Try
            oConn = Nothing
        End If


    End Sub
End Class
