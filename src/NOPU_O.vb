' Drives a scripted session in an embedded browser and copies policy rows from the result pages
' into the form. Button1_Click runs each stage the same way: it calls AP with a stage number,
' blocks in waitplease, and then matches known text in DocumentText. It reports progress in
' lblStatus and returns early on any page it does not expect. After the search it reads the page
' count and walks the pages, calling InsertDataFrom_WB1 on each results page.
' MyWB_DocumentCompleted separately fills AnsQ from the question shown on the login page, and
' Button1_Click later passes that value into the login stage.
Imports Perfect_Agent_Plus.X
Imports System.Text
Imports System.Media
Imports System.Text.RegularExpressions

Partial Public Class NOPU_O
    Inherits System.Windows.Forms.Form

    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefreshImage As System.Windows.Forms.Button
    Friend WithEvents StatusWB As System.Windows.Forms.WebBrowser
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPolicyTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyPPT As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyPremium As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyFUP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPolicyNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyName As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents textPolicyMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPolicyDOC As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyPlan As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents MyWB As Perfect_Agent_Plus.MyWebBrowser

    ''' <summary>
    ''' Runs the whole sequence on the UI thread. Stages are login page (0), login (1), policy page
    ''' (4), date search (5), then one call per page (8). CheckBox1 can end the page loop early, and
    ''' the rows already in DataGridView1 decide the page where the loop restarts.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StopStatus()
        ' When the grid is empty, the page loop starts at 2.
        Dim PerPageInList As Integer = 2, checkPagingNext As String, CurrentPage As Integer
        If DataGridView1.Rows.Count > 0 Then
            ' With 20 rows per page, the whole pages already in the grid are counted and the
            ' loop restarts at the page after them.
            CurrentPage = DataGridView1.Rows.Count \ 20 + 1
            ' With 45 rows in the grid, 45 \ 20 = 2, so CurrentPage is 3 and pages 1 and 2 are not
            ' fetched again.
            PerPageInList = CurrentPage
        End If
        CaptchaPanel.Visible = False
        ' Copies PictureBox1's image into PolBaseImage before the run starts.
        PolBaseImage.Image = PictureBox1.Image
        lblStatus.Text = "Login....."
        PictureBox4.Visible = True
        AP(WebBrowser1, 0)
        waitplease(WebBrowser1)
        '-------------------------------------------------------get program url-------------------------------------
        If (WebBrowser1.DocumentText.Contains("<img src=""inconv1.JPG"">")) Then
            lblStatus.Text = "LIc Site Under Maintenance"
            Return
        End If
        If (WebBrowser1.DocumentText.Contains("Unauthorized Access !</span>")) Then
            lblStatus.Text = "Unauthorized Access !"
            Return
        End If
        If (WebBrowser1.DocumentText.Contains("{actionForm.userName}")) Then
            lblStatus.Text = "LIC WebPage Found...Go To Login...."
        Else
            lblStatus.Text = "LIC WebPage Not Found..."
            Return
        End If
        '------------------------------------------Login in LIC WebPage------------------------------------------------
        PictureBox4.Visible = True
        ' AnsQ is whatever MyWB_DocumentCompleted last stored. That handler must therefore have
        ' run on the login page before this call.
        AP(WebBrowser1, 1, txtAgency.Text, AgentPass.Text, AnsQ)
        waitplease(WebBrowser1)
        If (WebBrowser1.DocumentText.Contains("Unauthorized Access !</span>")) Then
            lblStatus.Text = "Unauthorized Access !"
            Return
        End If
        ' If the welcome text and both error texts are all absent, execution falls through to the
        ' next stage. There the DOC BETWEEN check decides whether to go on.
        If (WebBrowser1.DocumentText.Contains("<strong> Welcome,")) Then
            lblStatus.Text = "LIC Portal Login...Go To Total Policy Web Page..."
        Else
            If (WebBrowser1.DocumentText.Contains("<span>Error : Pl Check &nbsp;UserName/Password...</span>")) Then
                lblStatus.Text = "Error : Please Check Your UserName/Password..."
                Return
            End If
            If (WebBrowser1.DocumentText.Contains("<span>Error : Pl Check your Answer..</span>")) Then
                lblStatus.Text = "Error : Please Check Your Answer..."
                Return
            End If
        End If
        '----------------------------------------------------------Click on Total Policy
        If GotInternet() = False Then
            MsgBox("Internet gone", MsgBoxStyle.Critical, "Contoso Software")
            Exit Sub
        End If
        PictureBox4.Visible = True
        AP(WebBrowser1, 4)
        waitplease(WebBrowser1)
        If (WebBrowser1.DocumentText.Contains("Unauthorized Access !</span>")) Then
            lblStatus.Text = "Unauthorized Access !"
            Return
        End If
        If (WebBrowser1.DocumentText.Contains("<strong>DOC BETWEEN:</strong></label>")) Then
            lblStatus.Text = "Total Policy Web Page Found...Searching Total Policy.."
        Else
            lblStatus.Text = "Some Error Found...."
            Return
        End If
        '-------------------------------------------------------Fill Search Form
        '-------------------------------For Search Form--------------------------
        If GotInternet() = False Then
            MsgBox("Internet gone", MsgBoxStyle.Critical, "Contoso Software")
            Exit Sub
        End If
        ' The date fields are passed as their display text, not as parsed dates.
        AP(WebBrowser1, 5, DateStart.Text, DateEnd.Text)

        waitplease(WebBrowser1)
        If (WebBrowser1.DocumentText.Contains("Unauthorized Access !</span>")) Then
            lblStatus.Text = "Unauthorized Access !"
            Return
        End If
        lblStatus.Text = "Search Policy...."
        ' Blocks the UI thread for 200 ms before reading the result page.
        Threading.Thread.Sleep(200)
        If (WebBrowser1.DocumentText.Contains("No Record Found")) Then
            MsgBox("No Record Found")

            lblStatus.Text = "Policy Record Not Found.... "
            Return
        End If
        '------------------------------------------GET COUNT PAGES----------------------------------
        Dim MyElement As HtmlElement, InnerText1 As String, i As Integer
        ' If more than one span has class pagingLabel, the last one wins. Its text is the page
        ' count.
        For Each MyElement In WebBrowser1.Document.GetElementsByTagName("span")
            If MyElement.GetAttribute("className") = "pagingLabel" Then InnerText1 = MyElement.InnerText
        Next
        ' The String InnerText1 is converted implicitly to the loop's upper bound, so it must hold
        ' numeric text. For example, "5" with a start of 2 fetches pages 2 through 5.
        For i = PerPageInList To InnerText1
            lblStatus.Text = "Page No. " & i & " Process completed, " &
                "Total Pages " & InnerText1
            ' Checked before each page request, so ticking CheckBox1 stops the run before the next
            ' fetch.
            If CheckBox1.Checked = True Then
                PictureBox4.Visible = False
                Exit For
            End If
            If GotInternet() = False Then MsgBox("Internet gone") : Exit Sub
            ' Called with stage 8 and the current page number i.
            AP(WebBrowser1, 8, i)

            waitplease(WebBrowser1)
            Threading.Thread.Sleep(200)

            ' GetElementById returns Nothing when the go-to-page input is absent, so the value is
            ' only read when the input is present.
            Dim goToPageInput As HtmlElement = WebBrowser1.Document.GetElementById("Agnet_Pol_Search_portlet_43_2{actionForm.goToPage}")
            If goToPageInput IsNot Nothing Then checkPagingNext = goToPageInput.GetAttribute("Value")
            '===================================================Extract Data From WebBrowser===================================
            If WebBrowser1.DocumentText.Contains("COMMENCEMENT DATE") Then
                InsertDataFrom_WB1()


            End If
            '---------------------For fast page stop code---->Check Box For Fast Extract Policy Data-------------------------
            If CheckBox1.Checked = True Then
                PictureBox4.Visible = False
                Exit For
            End If
        Next i
        ' Shown both after the last page and after an early stop through CheckBox1.
        MsgBox("Complated..")
    End Sub

    ''' <summary>
    ''' Runs each time MyWB finishes loading a document. It acts only on the login page, where it
    ''' turns the displayed question into a lookup key and stores the looked-up value in AnsQ.
    ''' </summary>
    Private Sub MyWB_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles MyWB.DocumentCompleted
        PictureBox4.Visible = False
        If MyWB.DocumentText.Contains("{actionForm.userName}") Then

            Dim MyElement As HtmlElement, InnerText_WB As String, InnerText_WB_Sp As String, replace_spechar As String, element As String
            For Each MyElement In MyWB.Document.GetElementsByTagName("span")
                element = MyElement.OuterHtml
                ' Spans whose markup contains "13px" hold the login page's text. The two field
                ' labels are excluded, so the span left over is treated as the question.
                If element.Contains("13px") Then

                    InnerText_WB = MyElement.InnerText
                    If Not (InnerText_WB = "UserName:" Or InnerText_WB = "Password:") Then
                        replace_spechar = MyElement.InnerText
                        InnerText_WB_Sp = replace_spechar
                        ' Strips "<BR>"/"<br>" and the literal "nbsp" from the question text.
                        replace_spechar = Replace(replace_spechar, "<BR>", "")
                        replace_spechar = Replace(replace_spechar, "<br>", "")
                        replace_spechar = Replace(replace_spechar, "nbsp", "")
                        InnerText_WB_Sp = replace_spechar

                        ' Each slash is swapped to '*' before the regex and swapped back
                        ' afterward. Because ")-*" in the class is a range that keeps '*', the
                        ' slash survives. For example, "Date/Of Birth?" becomes "Date*Of Birth?",
                        ' the regex reduces it to "Date*OfBirth", and the swap back gives
                        ' "Date/OfBirth".
                        InnerText_WB_Sp = Replace(InnerText_WB_Sp, "/", "*")
                        InnerText_WB_Sp = System.Text.RegularExpressions.Regex.Replace(InnerText_WB_Sp, "[^A-Za-z0-9:,+()-*\-/]", "")
                        InnerText_WB_Sp = Replace(InnerText_WB_Sp, "*", "/")

                        ' The cleaned text, with any spaces removed, is the key passed to Answers.
                        ' If several spans qualify, the answer for the last one overwrites AnsQ.
                        replace_spechar = Answers(Replace(InnerText_WB_Sp, " ", ""))
                        AnsQ = replace_spechar
                    End If
                End If
            Next
        End If
    End Sub
End Class
