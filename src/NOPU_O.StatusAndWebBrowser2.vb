Imports Perfect_Agent_Plus.X
Imports System.Resources
Imports System.Threading
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Color
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions
Imports System.Data.SQLite
Imports System.Management
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Net.Mime
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Runtime.CompilerServices

Partial Public Class NOPU_O
    Inherits System.Windows.Forms.Form

    Public TotalPages As Integer
    Public InneryText As String
    Public FupPageCount As Integer

    Friend WithEvents txtCaptcha As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer


#Region " Show Data Agent Policy  "

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)


        StopStatus()
        SrcDataTwoDV()
        CaptchaPanel.Visible = False


        ' The export reads DataGridView2, but it only runs once DataGridView1 has rows.
        If DataGridView1.Rows.Count < 1 Then
            MsgBox("Please Show Data First...", MsgBoxStyle.Critical, "Agent Policy Data")
            Exit Sub
        End If

        Dim Path As String = ""

        Dim DGVTwo As DataGridView = DataGridView2
        ' The file name is the agency text, in the program folder; the password stays out of it.
        ' Any earlier export with that name is deleted first, so each run replaces it.
        Dim locat = System.Windows.Forms.Application.StartupPath + "\" + txtAgency.Text + ".txt"
        If System.IO.File.Exists(locat) = True Then
            System.IO.File.Delete(locat)
        End If
        Dim oWrite As System.IO.StreamWriter

        If (Not System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\" + txtAgency.Text + ".txt") = True) Then

            oWrite = System.IO.File.CreateText(System.Windows.Forms.Application.StartupPath + "\" + txtAgency.Text + ".txt")
            Try


        Dim i4 As Integer = 0
        For i4 = 0 To DGVTwo.Rows.Count - 1
            PB01.Visible = True
            PB01.PerformStep()
            ' The step size does not depend on the row count, so the bar wraps to 0 at 100 and
            ' keeps cycling on long exports.
            If PB01.Value = 100 Then
                PB01.Value = 0
            End If

            Dim no As String = "PC" & Convert.ToString(i4 + 1)

            ' Each line is the 1-based "PCn" label followed by cells 1 to 36, each ending in "|";
            ' cell 0 is not written.
            oWrite.WriteLine(RD(no) & "|" & RD(DGVTwo.Rows(i4).Cells(1).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(2).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(3).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(4).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(5).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(6).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(7).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(8).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(9).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(10).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(11).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(12).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(13).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(14).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(15).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(16).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(17).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(18).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(19).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(20).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(21).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(22).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(23).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(24).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(25).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(26).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(27).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(28).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(29).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(30).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(31).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(32).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(33).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(34).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(35).Value) & "|" & RD(DGVTwo.Rows(i4).Cells(36).Value) & "|")
        Next
        oWrite.Flush()
            Finally
            oWrite.Close()
            End Try
        End If
        ' The written file is read back and echoed to the console one line at a time.
        Dim sr As StreamReader = System.IO.File.OpenText(locat)

        While sr.Peek >= 0
            Console.WriteLine(sr.ReadLine)
        End While
        sr.Close()
        PB01.Visible = False

        MsgBox("Complete")

    End Sub

    ''' <summary>
    ''' Pipes inside a value become backslashes, so a cell cannot add extra fields to the
    ''' pipe-separated line; "A|B" is written as "A\B".
    ''' </summary>
    Private Function RD(ByVal a As String)
        a = Replace(a, "|", "\")
        Return a
    End Function

    Private Sub StartStatus(ByVal txtStatus As String)
        lblStatus.Text = txtStatus
        Timer1.Start()
        ' While running, Timer1_Tick swaps the label between green and red every 500 ms, so the
        ' status blinks until StopStatus.
        Timer1.Interval = 500
    End Sub

    Private Sub StopStatus()
        Timer1.Stop()
        lblStatus.Text = "...."

    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If lblStatus.ForeColor = Green Then
            lblStatus.ForeColor = Red
        Else
            lblStatus.ForeColor = Green
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CaptchaPanel.Visible = False
        ' Clicks every input whose value is exactly "Next", not just the first one.
        For Each itm As HtmlElement In WebBrowser1.Document.GetElementsByTagName("input")
            If itm.GetAttribute("value") = "Next" Then
                itm.InvokeMember("click")
            End If
        Next
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        PolBaseImage.Image = PictureBox1.Image
        CaptchaPanel.Visible = False
        txtCaptcha.Text = ""
        StopStatus()
        LoginSiteFUP()
    End Sub

#End Region

#Region "Insert Captcha Answere and Load FUP Data "

    ''' <summary>
    ''' The checks below are independent text matches on the same page, so one page can trigger
    ''' several of them.
    ''' </summary>
    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        '  Start Status Bar Here

        If IsConnectionAvailable() = False Then StartStatus("Internet Connection Not Available...") : PictureBox4.Visible = False


        If WebBrowser2.DocumentText.Contains("Unauthorized Access !") = True Then
            StartStatus("Try Again")
            PictureBox4.Visible = False
        End If

        If WebBrowser2.DocumentText.Contains("COMMENCEMENT DATE</label>") Then ' Load Data Done And First Page

            WebBrowser2.Document.GetElementById("portlet_Agt_Pol_search{actionForm.goToPage}").Style = "background-color:MediumSeaGreen;color:White;border:none;"

            For Each itm As Object In WebBrowser2.Document.GetElementsByTagName("table")
                itm.Style = "background-color:MediumSeaGreen"
            Next

            For Each itm As Object In WebBrowser2.Document.GetElementsByTagName("span")
                itm.Style = "background-color:MediumSeaGreen;color:White;"
            Next

            For Each itm As HtmlElement In WebBrowser2.Document.GetElementsByTagName("input")
                If itm.GetAttribute("value") = ">" Then
                    ' Paging buttons labelled ">" are renamed "Next", and later code can find them
                    ' by that value.
                    itm.SetAttribute("value", "Next")
                    itm.SetAttribute("Style", "background-color:MediumSeaGreen")
                End If
            Next

            Dim No As String = "0"
            ' If several spans have the pagingLabel class, the last one wins.
            For Each itm3 As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                If itm3.GetAttribute("className") = "pagingLabel" Then
                    No = itm3.InnerText
                End If
            Next

            Dim TP As String = ""

            If Not No = "" Then
                ' The page count is turned into an approximate record range at 20 rows per page; a
                ' label of "5" gives "81 To 100". The implicit conversion needs the label to be
                ' numeric text.
                Dim dd As Double = No
                Dim de As Double = dd * 20
                Dim db As Integer = Math.Round(de)
                TotalPages = No
                Dim da = db - 19
                TP = Convert.ToString(da) & " To " & db

            End If

            StartStatus("Total Policy(Approximate) Found  :  " & TP)

            InsertDataFrom_WB1()
            Dim PageNo As String = WebBrowser2.Document.GetElementById("portlet_Agt_Pol_search{actionForm.goToPage}").GetAttribute("value")

        End If

        If WebBrowser2.DocumentText.Contains("No Record Found") = True Then StartStatus("Policy Record Not Found!!")

        If WebBrowser2.DocumentText.Contains("Enter Text from the Image:") = True Then ' Insert From Captcha

        End If

        If WebBrowser2.DocumentText.Contains("Policy Status View</span>") = True Then
            Dim htmll As String = ""
            For Each itm As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                ' AnsQ keeps the text of the last inputFieldLabel span, and InneryText the text of
                ' the last iframe.
                If itm.GetAttribute("className") = "inputFieldLabel" Then
                    AnsQ = itm.InnerText
                End If
            Next
            For Each itm As HtmlElement In WebBrowser2.Document.GetElementsByTagName("iframe")
                InneryText = itm.InnerText
            Next
            ' Only the first frame's body HTML is passed on.
            Answer123(WebBrowser2.Document.Window.Frames(0).Document.Body.InnerHtml.ToString)
        End If

        If WebBrowser2.DocumentText.Contains("{actionForm.userName}") = True Then ' Login Site
            For Each itm As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                Dim st As String = itm.OuterHtml
                If st.Contains("13px") = True Then
                    Dim aa As String = itm.InnerText
                    If aa = "UserName:" Or aa = "Password:" = True Then
                    Else
                        Dim abc As String = itm.InnerText
                        ' Slashes go through the filter as "*" and are then restored. The filter
                        ' keeps letters, digits and : , + ( ) * - /; "What is 2 + 3 ?" becomes
                        ' "Whatis2+3".
                        abc = Replace(abc, "/", "*")
                        abc = Regex.Replace(abc, "[^A-Za-z0-9:,+()-*\-/]", "")
                        abc = Replace(abc, "*", "/")
                        AnsQ = Answers(abc)
                    End If
                End If
            Next
        Else
        End If

        If WebBrowser2.DocumentText.Contains("https://customer.onlinelic.in/LICEPS/portlets/util/polView/showPolData.do") = True Then ' Show All Details
            SaveImage()

            ' This blocks the UI thread for 200 ms between saving the image and reading data from
            ' it.
            Threading.Thread.Sleep(200)
            getdatafromimage2()
        End If

        If WebBrowser2.DocumentText.Contains("https://customer.onlinelic.in/LICEPS/Captcha.jpeg") = True Then
            ' The agent types the captcha into this panel; nothing here fills it in.
            CaptchaPanel.Visible = True
        End If

        If WebBrowser2.DocumentText.Contains("<p>Invalid captcha key entered.</p>") = True Then
            StartStatus("Invalid captcha Text Entered By You..")
        End If

        If WebBrowser2.DocumentText.Contains("Following Are The List Of Policies Whose FUP Falls Between") = True Then

            Dim No As String = "0"
            For Each itm3 As HtmlElement In WebBrowser2.Document.GetElementsByTagName("span")
                If itm3.GetAttribute("className") = "pagingLabel" Then
                    No = itm3.InnerText
                End If
            Next

            Dim TP As String = ""

            If Not No = "" Then
                Dim dd As Double = No
                Dim de As Double = dd * 20
                Dim db As Integer = Math.Round(de)
                TotalPages = No
                Dim da = db - 19
                TP = Convert.ToString(da) & " To " & db

            End If


            Dim PageNo As String = WebBrowser2.Document.GetElementById("Agent_policy_tracker_portlet{actionForm.goToPage}").GetAttribute("value")

            StartStatus("Total Policy(Approximate) Found  :  " & TP & "   " & No & " ( " & PageNo & " ) ")

            If (No = PageNo) Then
            End If


            ' Val gives 0 for non-numeric text, and then the page loop below does not run.
            FupPageCount = Val(No)
            InsertDataFrom_WB2()

        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        CaptchaPanel.Visible = False

        AP(WebBrowser2, 34, DateStart.Text, DateEnd.Text, txtCaptcha.Text)

        waitplease(WebBrowser2)

        ' When the captcha is rejected, the panel is reopened with an empty box so the agent can
        ' type it again, and no pages are fetched.
        If WebBrowser2.DocumentText.Contains("<p>Invalid captcha key entered.</p>") Then
            AP(WebBrowser2, 32)
            waitplease(WebBrowser2)
            CaptchaPanel.Visible = True
            txtCaptcha.Text = ""
            StartStatus("Invalid captcha Text Entered By You..")
            Exit Sub
        End If

        ' The first result page is already loaded by the submit, so this requests the remaining
        ' ones; with 4 pages, i88 takes 1, 2, 3. An "Unauthorized Access !" page or a checked
        ' CheckBox1 stops after the current page.
        For i88 As Integer = 1 To FupPageCount - 1
            AP(WebBrowser2, 35, i88)

            waitplease(WebBrowser2)
            If WebBrowser2.DocumentText.Contains("Unauthorized Access !") = True Then StartStatus("Try Again") : GoTo zxy

            If CheckBox1.Checked = True Then
                GoTo zxy
            End If

        Next
zxy:
        Dim ss As Integer = 0
        Dim nn As Integer = 0
        Dim i8 As Integer = 0
        ' Rows are counted by the font colour of column 11: blue counts as found and red as newly
        ' FUP-updated. Rows in any other colour are not counted.
        While i8 <= DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i8).Cells(11).Style.ForeColor = Blue Then
                ss = ss + 1
            End If
            If DataGridView1.Rows(i8).Cells(11).Style.ForeColor = Red Then
                nn = nn + 1
            End If
            i8 = i8 + 1
        End While

        StartStatus("Process Completed...! Total Policy " & ss & " Found And " & nn & " New Policy Fup Updated.")
        PB01.Visible = False

    End Sub

#End Region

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
