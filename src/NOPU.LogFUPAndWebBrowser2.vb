Imports Perfect_Agent_Plus.X
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Data.Odbc
Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    Public xSession As String
    Public TotalPages As Integer
    Public InneryText As String
    Public FupPageCount As Integer

    Friend WithEvents txtCaptcha As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)
        StopStatus()
        SrcDataTwoDV()
        CaptchaPanel.Visible = False

        Dim dg As DataGridView
        Dim strData As String = ""
        dg = DataGridView2

        ' The export is refused only while DataGridView1 has no rows.
        If DataGridView1.Rows.Count < 1 Then
            MsgBox("Please Show Data First...", MsgBoxStyle.Critical, "Agent Policy Data")
            Exit Sub
        End If

        Dim Apath As String
        ' The file name is the agency text; the password stays out of it. Any earlier file with
        ' that name is deleted, so each run writes a fresh file instead of appending.
        Apath = Application.StartupPath & "\" & txtAgency.Text & ".txt"
        If File.Exists(Apath) Then
            File.Delete(Apath)
        End If
        If Not File.Exists(Apath) Then
            Dim sr As StreamWriter = File.CreateText(Apath)
            Try
            Dim i As Integer
            Dim DespDtls As String
            ' Each line starts with "PC" and the 1-based row number, followed by cells 1 to 36,
            ' each ending in "|". Cell 0 is never written, and row 0 gives a line starting "PC1|".
            For i = 0 To dg.Rows.Count - 1
                PB01.Visible = True
                PB01.PerformStep()
                ' When the bar reaches 100 it goes back to 0, so a long export keeps showing
                ' movement instead of staying full.
                If PB01.Value = 100 Then PB01.Value = 0

                DespDtls = "PC" & Convert.ToString(i + 1)
                sr.WriteLine(RD(DespDtls) & "|" & RD(dg.Rows(i).Cells(1).Value) & "|" & RD(dg.Rows(i).Cells(2).Value) & "|" & RD(dg.Rows(i).Cells(3).Value) & "|" &
                             RD(dg.Rows(i).Cells(4).Value) & "|" & RD(dg.Rows(i).Cells(5).Value) & "|" & RD(dg.Rows(i).Cells(6).Value) & "|" & RD(dg.Rows(i).Cells(7).Value) & "|" &
                             RD(dg.Rows(i).Cells(8).Value) & "|" & RD(dg.Rows(i).Cells(9).Value) & "|" & RD(dg.Rows(i).Cells(10).Value) & "|" & RD(dg.Rows(i).Cells(11).Value) & "|" &
                             RD(dg.Rows(i).Cells(12).Value) & "|" & RD(dg.Rows(i).Cells(13).Value) & "|" & RD(dg.Rows(i).Cells(14).Value) & "|" & RD(dg.Rows(i).Cells(15).Value) & "|" &
                             RD(dg.Rows(i).Cells(16).Value) & "|" & RD(dg.Rows(i).Cells(17).Value) & "|" & RD(dg.Rows(i).Cells(18).Value) & "|" & RD(dg.Rows(i).Cells(19).Value) & "|" &
                             RD(dg.Rows(i).Cells(20).Value) & "|" & RD(dg.Rows(i).Cells(21).Value) & "|" & RD(dg.Rows(i).Cells(22).Value) & "|" & RD(dg.Rows(i).Cells(23).Value) & "|" &
                             RD(dg.Rows(i).Cells(24).Value) & "|" & RD(dg.Rows(i).Cells(25).Value) & "|" & RD(dg.Rows(i).Cells(26).Value) & "|" & RD(dg.Rows(i).Cells(27).Value) & "|" &
                             RD(dg.Rows(i).Cells(28).Value) & "|" & RD(dg.Rows(i).Cells(29).Value) & "|" & RD(dg.Rows(i).Cells(30).Value) & "|" & RD(dg.Rows(i).Cells(31).Value) & "|" &
                             RD(dg.Rows(i).Cells(32).Value) & "|" & RD(dg.Rows(i).Cells(33).Value) & "|" & RD(dg.Rows(i).Cells(34).Value) & "|" & RD(dg.Rows(i).Cells(35).Value) & "|" & RD(dg.Rows(i).Cells(36).Value) & "|")

            Next
            sr.Flush()
            Finally
            sr.Close()
            End Try
        End If

        ' The finished file is read back and written to the console one line at a time.
        Dim s As StreamReader = File.OpenText(Apath)
        While s.Peek() >= 0
            Console.WriteLine(s.ReadLine())
        End While
        s.Close()
        PB01.Visible = False
        MsgBox("Complete")
    End Sub

    ''' <summary>
    ''' Pipes inside a cell value become backslashes so each exported line keeps one field per
    ''' separator; for example "A|B" is written as "A\B".
    ''' </summary>
    Private Function RD(ByVal a As String) As Object
        a = Replace(a, "|", "\")
        Return a
    End Function
    ''' <summary>
    ''' The interval is 500 ms, so each tick swaps the label colour about twice a second.
    ''' </summary>
    Private Sub StartStatus(ByVal txtStatus As String)
        lblStatus.Text = txtStatus
        Me.Timer1.Start()
        Me.Timer1.Interval = 500
    End Sub

    ''' <summary>
    ''' Stopping leaves the label in whichever colour it had on the last tick.
    ''' </summary>
    Private Sub StopStatus()
        Me.Timer1.Stop()
        lblStatus.Text = "...."
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Any colour other than green becomes green, so the first tick from the default colour
        ' gives green.
        If lblStatus.ForeColor = Drawing.Color.Green Then
            lblStatus.ForeColor = Drawing.Color.Red
        Else
            lblStatus.ForeColor =
            Drawing.Color.Green
        End If

    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        PolBaseImage.Image = PictureBox1.Image
        CaptchaPanel.Visible = False
        txtCaptcha.Text = ""
        StopStatus()
        LogFUP()
    End Sub

    ''' <summary>
    ''' Each step waits for the page with waitplease before its DocumentText is checked. Otherwise
    ''' the checks would see the previous page.
    ''' </summary>
    Public Sub LogFUP()
        Dim ans As String = ""
        Dim htmlString As String
        PictureBox4.Visible = True
        WebBrowser2.ScriptErrorsSuppressed = True
        lblStatus.Text = "Please Wait Open To Website "

        X.AP("N", WebBrowser2, 20001)

        waitplease(WebBrowser2)

        If WebBrowser2.DocumentText.Contains("{actionForm.userName}") Then

            ' The question is the text of a span styled 13px that is not the UserName or Password
            ' label. If several spans qualify, the last one wins. If none qualify, ans stays ""
            ' and the login below is still tried with an empty answer.
            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                Dim s As String = element.OuterHtml
                If s.Contains("13px") Then
                    Dim q As String = element.InnerText
                    If Not (q = "UserName:" Or q = "Password:") Then
                        Dim quest As String = element.InnerText
                        quest = Replace(quest, "<BR>", "")
                        quest = Replace(quest, "<br>", "")
                        quest = Replace(quest, "nbsp", "")
                        quest = Replace(quest, "/", "*")
                        ' Letters, digits and the characters : , + ( ) * - / are kept, and
                        ' everything else, spaces included, is removed. For example, "What is 2 +
                        ' 3 ?" becomes "Whatis2+3".
                        quest = Regex.Replace(quest, "[^A-Za-z0-9:,+()-*\-/]", "")
                        quest = Replace(quest, "*", "/")
                        ans = Answers(quest)
                    End If
                End If
            Next
        End If

        PictureBox4.Visible = True

        PictureBox4.Visible = True
        lblStatus.Text = "Please Wait Try To Login "

        X.AP("N", WebBrowser2, 20002, txtAgency.Text, AgentPass.Text, ans)

        waitplease(WebBrowser2)
        ' A successful login is recognised only by "<strong> Welcome," in the page.
        If Not WebBrowser2.DocumentText.Contains("<strong> Welcome,") Then

            lblStatus.Text = "Please Check Your Login ID/Password/OTP"
        Else
            lblStatus.Text = "Please Wait search FUP Page "

            X.AP("N", WebBrowser2, 2222)

            waitplease(WebBrowser2)

            PictureBox4.Visible = True

            X.AP("N", WebBrowser2, 3333)
            waitplease(WebBrowser2)
            PictureBox4.Visible = True

            htmlString = WebBrowser2.DocumentText
            ' Upper-case JSESSIONID is changed to lower case, so the single check and extraction
            ' below cover that spelling too.
            htmlString = htmlString.Replace("JSESSIONID", "jsessionid")

            If htmlString.Contains("policyNo=111111111") And htmlString.Contains("jsessionid") Then
                ' The session id is the text between "jsessionid=" and the policy marker.
                ' LoadImageWithReferer later sends it as the JSESSIONID cookie, so that download
                ' depends on this value.
                xSession = stringBetWeen(htmlString, "jsessionid=", "?policyNo=111111111")
            Else
                lblStatus.Text = "Try Again "
                Exit Sub
            End If

            PictureBox4.Visible = True

            X.AP("N", WebBrowser2, 4444)

            waitplease(WebBrowser2)

            ' If the download fails, this returns Nothing, and the panel is still shown with an
            ' empty picture box.
            PictureBox7.Image = LoadImageWithReferer("https://customer.onlinelic.in/LICEPS/Captcha.jpeg")
            CaptchaPanel.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Mid is 1-based, which is why the start gets +1. Only the first match of each marker counts,
    ''' and the end marker has to come after the start marker. For example, "ab=XYZ?p" with "b=" and
    ''' "?p" gives start 4 and length 3, which is "XYZ". If either marker is missing, the result is
    ''' "".
    ''' </summary>
    Public Shared Function stringBetWeen(ByVal MainString As String, ByVal StString As String, ByVal LtString As String)
        Dim InStringPos As Integer = MainString.IndexOf(StString)
        Dim EndStringPos As Integer = MainString.IndexOf(LtString)

        If InStringPos > -1 And EndStringPos > -1 Then
            Dim betweenString As String = Mid(MainString, InStringPos + StString.Length + 1, EndStringPos - InStringPos - StString.Length)
            Return betweenString
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Each check below tests the page text on its own, so one page can trigger several blocks in a
    ''' single event.
    ''' </summary>
    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted

        PictureBox4.Visible = False

        If Not GotInternet() Then
            StartStatus("Internet Connection Not Available...")
            PictureBox4.Visible = False
        End If

        If WebBrowser2.DocumentText.Contains("Unauthorized Access !") Then
            StartStatus("Try Again")
            PictureBox4.Visible = False
        End If


        If WebBrowser2.DocumentText.Contains("COMMENCEMENT DATE</label>") Then

            WebBrowser2.Document.GetElementById("portlet_Agt_Pol_search{actionForm.goToPage}").Style = "background-color:MediumSeaGreen;color:White;border:none;"

            For Each element As Object In WebBrowser2.Document.GetElementsByTagName("table")
                element.Style = "background-color:MediumSeaGreen"
            Next

            For Each element As Object In WebBrowser2.Document.GetElementsByTagName("span")
                element.Style = "background-color:MediumSeaGreen;color:White;"
            Next

            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("input")
                If element.GetAttribute("value") = ">" Then
                    element.SetAttribute("value", "Next")
                    element.SetAttribute("Style", "background-color:MediumSeaGreen")

                End If
            Next

            Dim PageCount As String = "0"
            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                If (element.GetAttribute("className") = "pagingLabel") Then
                    PageCount = element.InnerText
                End If
            Next

            Dim str As String = ""
            ' Twenty policies per page are assumed, and PageCount comes from the last
            ' "pagingLabel" span. For example, PageCount "3" shows "41 To 60".
            If Not PageCount = "" Then
                Dim m As Integer

                m = PageCount * 20
                TotalPages = PageCount
                str = Convert.ToString(m - 19) + " To " + CStr(m)
            End If
            StartStatus("Total Policy(Approximate) Found  :  " & str)
            InsertDataFrom_WB1()

            Dim TotalPage As String
            TotalPage = WebBrowser2.Document.GetElementById("portlet_Agt_Pol_search{actionForm.goToPage}").GetAttribute("value")

        End If


        If WebBrowser2.DocumentText.Contains("No Record Found") Then
            StartStatus("Policy Record Not Found!!")
        End If

        If WebBrowser2.DocumentText.Contains("Policy Status View</span>") Then

            Dim labelText As String = ""

            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                If (element.GetAttribute("className") = "inputFieldLabel") Then
                    AnsQ = element.InnerText
                End If
            Next

            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("iframe")
                InneryText = element.InnerText
            Next

            ' This needs the page to contain at least one frame.
            Answer123(WebBrowser2.Document.Window.Frames(0).Document.Body.InnerHtml.ToString)

        End If

        If WebBrowser2.DocumentText.Contains("{actionForm.userName}") Then
            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                Dim s As String = element.OuterHtml
                If s.Contains("13px") Then
                    Dim q As String = element.InnerText
                    If Not (q = "UserName:" Or q = "Password:") Then
                        Dim ans As String = element.InnerText
                        ans = Replace(ans, "/", "*")
                        ans = Regex.Replace(ans, "[^A-Za-z0-9:,+()-*\-/]", "")
                        ans = Replace(ans, "*", "/")
                        AnsQ = Answers(ans)
                    End If
                End If
            Next
        End If

        If WebBrowser2.DocumentText.Contains("https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do") Then

            SaveImage()
            System.Threading.Thread.Sleep(200)
            getdatafromimage2()
        End If


        If WebBrowser2.DocumentText.Contains("https://customer.onlinelic.in/LICEPS/Captcha.jpeg") Then
            CaptchaPanel.Visible = True
        End If

        If WebBrowser2.DocumentText.Contains("<p>Invalid captcha key entered.</p>") Then
            StartStatus("Invalid captcha Text Entered By You..")

        End If


        If WebBrowser2.DocumentText.Contains("Following Are The List Of Policies Whose FUP Falls Between") Then

            Dim PageCount As String = "0"
            For Each element As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                If (element.GetAttribute("className") = "pagingLabel") Then
                    PageCount = element.InnerText
                End If
            Next

            Dim str As String = ""
            If Not PageCount = "" Then
                Dim m As Integer

                m = PageCount * 20
                TotalPages = PageCount
                str = Convert.ToString(m - 19) + " To " + CStr(m)
            End If
            Dim TotalPage As String
            TotalPage = WebBrowser2.Document.GetElementById("Agent_policy_tracker_portlet{actionForm.goToPage}").GetAttribute("value")
            StartStatus("Total Policy(Approximate) Found  :  " & str & "   " & PageCount & " ( " & TotalPage & " ) ")

            ' Val reads the leading number and gives 0 for text that does not start with one. For
            ' example, "12 pages" gives 12 and "abc" gives 0.
            FupPageCount = Val(PageCount)

            InsertDataFrom_WB2()

        End If

    End Sub

    ''' <summary>
    ''' This returns Nothing when the URL is not absolute or when the download or decoding throws.
    ''' The request carries the fixed referer and xSession as the session cookie.
    ''' </summary>
    Public Function LoadImageWithReferer(ByVal ImageUrl As String) As System.Drawing.Image
        Dim TestUri As Uri = Nothing
        ImageUrl = ImageUrl.Replace("https://customer.onlinelic.in", X.PortalBase())

        If Uri.TryCreate(ImageUrl, UriKind.Absolute, TestUri) Then

            Dim WebClient As New WebClient

            WebClient.Headers.Add(HttpRequestHeader.Referer, X.PortalBase() & "/LICEPS/appmanager/Agent/AgentHome?_nfpb=true&_windowLabel=agentCustomerTrackingToolsPortletInstance3&_cuid=RC_t_848117&_pagechange=AgtPolicyTracker")
            WebClient.Headers.Add(HttpRequestHeader.Cookie, "JSESSIONID=" & xSession)

            Try
                Dim BytesImage As Image
                Dim ImageBytes() As Byte = WebClient.DownloadData(ImageUrl)
                WebClient.Dispose()


                Dim BytesMemoryStream As New MemoryStream(ImageBytes)

                BytesImage = Image.FromStream(BytesMemoryStream)

                BytesMemoryStream.Close()
                BytesMemoryStream.Dispose()

                Return BytesImage

            Catch ex As Exception


                Return Nothing
            End Try
        Else

            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Reads the agent's policy search result in WebBrowser1: its "displayTableData" spans run six to a
    ''' policy (number, name, commencement, sum assured, plan, mode). Each policy goes into the grid and,
    ''' when not stored yet, into the policy tables through DataInsertInDataBase.
    ''' </summary>
    Private Sub InsertDataFrom_WB1()
        Dim RowData(5) As String
        Dim col As Integer = 0
        For Each span As HtmlElement In WebBrowser1.Document.GetElementsByTagName("span")
            If span.GetAttribute("className") = "displayTableData" Then
                RowData(col) = Trim(span.InnerText)
                col += 1
                If col = 6 Then
                    col = 0
                    DataInsertInDataBase(RowData(0), RowData(2), RowData(3), RowData(4), RowData(5), txtAgency.Text)
                    DataGridView1.Rows.Add(DataGridView1.Rows.Count + 1, RowData(0), RowData(1), RowData(2), "", RowData(3), RowData(4), "", "", "", RowData(5))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answers the question on the Policy Status View frame (the text of its inputFieldLabel span) and
    ''' posts the answer with step 103, which brings up the policy data page.
    ''' </summary>
    Private Sub Answer123(ByVal FrameHtml As String)
        Dim outsplit As String() = Regex.Split(FrameHtml, "<SPAN class=inputFieldLabel>", RegexOptions.IgnoreCase)
        If outsplit.Length < 2 Then Exit Sub
        Dim answer As String = Regex.Split(outsplit(1), "</SPAN>", RegexOptions.IgnoreCase)(0)
        answer = Replace(Replace(Replace(answer, "<BR>", ""), "<br>", ""), "nbsp", "")
        answer = Regex.Replace(answer, "[^A-Za-z0-9:,+()-*\-/]", "")
        AnsQ = Answers(answer)
        HeaderText = WebBrowser2.Url.ToString
        AP(WebBrowser2, 103)
    End Sub

End Class
