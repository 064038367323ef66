' Pulls follow-up (FUP) data for the agent's policies from web pages into two grids and the
' NewPolicyMaster table, and cleans up scanned text fields. ShowDataOnDGV fills DataGridView2 with
' 37 pipe-separated fields per record and DataGridView1 with a 14-column subset.
' InsertDataFrom_WB2 reads rows from WebBrowser2's table, matches them by policy number in column
' 1 of both grids, updates the grids, colours the changed FUP cells and writes each match to the
' database. Button9_Click reports the counts of those colours, and SrcDataTwoDV copies
' DataGridView1 edits back into DataGridView2.
Imports Perfect_Agent_Plus.X
Imports System.Data.OleDb
Imports System.Drawing.Color


Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Submits the captcha and date range with AP code 34 and waits on WebBrowser2 before reading
    ''' the page text. A wrong captcha reloads the image and shows the panel again. Otherwise it
    ''' walks pages 1 to FupPageCount - 1 with code 35, so no page is requested when FupPageCount is
    ''' 1 or less.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        CaptchaPanel.Visible = False
        AP(WebBrowser2, 34, DateStart.Text, DateEnd.Text, txtCaptcha.Text)
        waitplease(WebBrowser2)
        If (WebBrowser2.DocumentText.Contains("<p>Invalid captcha key entered.</p>")) Then
            PictureBox7.Image = LoadImageWithReferer("https://customer.onlinelic.in/LICEPS/Captcha.jpeg")
            CaptchaPanel.Visible = True
            txtCaptcha.Text = ""
            StartStatus("Invalid captcha Text Entered By You..")
        Else
            For i As Integer = 1 To FupPageCount - 1
                AP(WebBrowser2, 35, i)
                waitplease(WebBrowser2)
                ' The loop stops early on an access-denied page or when CheckBox1 is ticked. The
                ' tally below still runs over whatever the grid holds.
                If (WebBrowser2.DocumentText.Contains("Unauthorized Access !")) Then
                    StartStatus("Try Again")
                    Exit For
                End If
                If (CheckBox1.Checked = True) Then
                    Exit For
                End If
            Next

            Dim ExtCount = 0, NewCount = 0
            ' Blue and Red are the colours InsertDataFrom_WB2 gives column 11. Blue means the
            ' fetched FUP equals the previous value and Red means it changed. Rows with any other
            ' colour are not counted.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(11).Style.ForeColor = Blue Then
                    ExtCount += 1
                End If
                If DataGridView1.Rows(i).Cells(11).Style.ForeColor = Red Then
                    NewCount += 1
                End If
            Next
            StartStatus("Process Completed...! Total Policy " & ExtCount & " Found And " & NewCount & " New Policy Fup Updated.")
            PB01.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Treats every span carrying displayTableData as one table cell in reading order, ten cells to
    ''' a row, and skips spans from the left navigation. Spans without either marker leave the
    ''' counters unchanged.
    ''' </summary>
    Private Sub InsertDataFrom_WB2()
        Dim SpanData As System.Windows.Forms.HtmlElementCollection = WebBrowser2.Document.GetElementsByTagName("span")
        Dim count As Integer = 1, colCount As Integer = 0, Fup As String
        Dim RowDataArry() As String = {"@", "@", "@", "@", "@", "@", "@", "@", "@", "@"}
        For Each span As HtmlElement In SpanData
            If (span.OuterHtml.Contains("bea-portal-theme-LeftNavigation")) Then
            Else
                If (span.OuterHtml.Contains("displayTableData") Or span.OuterHtml.Contains("displayTableData ")) Then
                    ' count is 1 only for the first matching span, which is skipped. That span
                    ' neither fills a slot nor advances colCount.
                    If (count = 1) Then
                    Else
                        ' colCount runs 1..10 and drops the span text into slot colCount - 1. A
                        ' "*" becomes "0" and a run of five spaces becomes one space.
                        colCount = colCount + 1
                        For i As Integer = 1 To 10
                            If (colCount = i) Then
                                RowDataArry(i - 1) = Replace(Replace(Replace(span.GetAttribute("InnerText"), "*", "0"), "     ", " "), "      ", " ")
                            End If
                        Next
                        ' "@" marks an empty slot. Because the array is refilled with "@" after
                        ' each complete row, this test passes only once the tenth cell of a row
                        ' has been stored.
                        If (RowDataArry(0) = "@" Or RowDataArry(1) = "@" Or RowDataArry(2) = "@" Or RowDataArry(3) = "@" Or RowDataArry(4) = "@" Or RowDataArry(5) = "@" Or RowDataArry(6) = "@" Or RowDataArry(7) = "@" Or RowDataArry(8) = "@" Or RowDataArry(9) = "@") Then
                        Else
                            ' Slots used: 1 is the policy number, 4 the term, 6 the premium and 7
                            ' the new FUP. The premium loses commas and ".00", so "12,345.00"
                            ' becomes "12345".
                            DataGriedV2_Update(RowDataArry(1), RowDataArry(4), Replace(Replace(RowDataArry(6), ",", ""), ".00", ""), RowDataArry(7))

                            ' Every DataGridView1 row whose column 1 equals the policy number is
                            ' updated, not just the first one. Each match also triggers its own
                            ' database write.
                            For i12 As Integer = 0 To DataGridView1.Rows.Count - 1
                                If (DataGridView1.Rows(i12).Cells(1).Value = RowDataArry(1)) Then
                                    ' The old column 11 value is saved before it is overwritten so
                                    ' the colour below can compare old and new FUP.
                                    Fup = DataGridView1.Rows(i12).Cells(11).Value

                                    DataGridView1.Rows(i12).Cells(7).Value = RowDataArry(4) 'Term
                                    DataGridView1.Rows(i12).Cells(9).Value = Replace(Replace(RowDataArry(6), ",", ""), ".00", "") 'Premium
                                    DataGridView1.Rows(i12).Cells(11).Value = RowDataArry(7) 'Status
                                    ' "3" matches the StatusCode and NewStatusCode written by
                                    ' DataFUPUpdateInDataBase. It is also the value
                                    ' DataGriedV2_Update puts in DataGridView2 column 17.
                                    DataGridView1.Rows(i12).Cells(12).Value = "3"

                                    DataGridView1.FirstDisplayedScrollingRowIndex = i12
                                    If Fup = RowDataArry(7) Then
                                        DataGridView1.Rows(i12).Cells(11).Style.ForeColor = Blue
                                    Else
                                        DataGridView1.Rows(i12).Cells(11).Style.ForeColor = Red
                                    End If

                                    Dim PolicyNumber As String, Term As String, Premium As String, NewFUP As String
                                    PolicyNumber = RowDataArry(1)
                                    Term = RowDataArry(4)
                                    Premium = Replace(Replace(RowDataArry(6), ",", ""), ".00", "")
                                    NewFUP = RowDataArry(7)
                                    DataFUPUpdateInDataBase(PolicyNumber, Term, Premium, NewFUP)

                                    ' This sleep blocks the calling thread for 100 ms for every
                                    ' matched row.
                                    System.Threading.Thread.Sleep(100)
                                End If
                            Next

                            RowDataArry = New String() {"@", "@", "@", "@", "@", "@", "@", "@", "@", "@"}
                        End If
                    End If
                    ' Resetting to 0 after the tenth cell makes the next span start a new row at
                    ' slot 0.
                    If (colCount = 10) Then colCount = 0
                    count = count + 1
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the same fetched values to DataGridView2, whose column layout follows the raw field
    ''' order from ShowDataOnDGV. The premium goes to both column 12 and column 13. Every row with a
    ''' matching column 1 is changed.
    ''' </summary>
    Private Sub DataGriedV2_Update(ByVal PolNo As String, ByVal Term As String, ByVal Premium As String, ByVal FUP As String)
        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            If (DataGridView2.Rows(i).Cells(1).Value = PolNo) Then
                DataGridView2.Rows(i).Cells(9).Value = Term
                DataGridView2.Rows(i).Cells(12).Value = Premium
                DataGridView2.Rows(i).Cells(13).Value = Premium
                DataGridView2.Rows(i).Cells(6).Value = FUP
                DataGridView2.Rows(i).Cells(17).Value = "3"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Advances the progress bar once per call and wraps it to 0 when it reaches 100. The row is
    ''' updated only when FindIfPolicyMasterExists reports the policy.
    ''' </summary>
    Private Sub DataFUPUpdateInDataBase(ByVal POLICY As String, ByVal Term As String, ByVal Premiums As String, ByVal FUPs As String)
        PB01.Visible = True
        PB01.PerformStep()
        If PB01.Value = 100 Then PB01.Value = 0
        If (FindIfPolicyMasterExists(POLICY) = True) Then
            ' A blank or single-space premium is stored as "0" instead of an empty value.
            If (Premiums = "" Or Premiums = " ") Then
                Premiums = "0"
            End If
            Dim StrQry As String = "", Conn As OleDbConnection
            StrQry = "update NewPolicyMaster set Term=?, Premium=?, PremiumTax=?, FUP=?, StatusCode='3', NewStatusCode='3' Where PolicyNumber=? "
            Conn = New OleDbConnection((strConnAgent))
            Try
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Dim CMD01 As New OleDbCommand(StrQry, Conn)
            ' OleDb binds "?" placeholders by position, not by name, so these Add calls must stay
            ' in the same order as the SQL text. PremiumTax receives the premium value. If(x, "")
            ' turns Nothing into an empty string.
            CMD01.Parameters.AddWithValue("@Term", If(Term, ""))
            CMD01.Parameters.AddWithValue("@Premium", If(Premiums, ""))
            CMD01.Parameters.AddWithValue("@PremiumTax", If(Premiums, ""))
            CMD01.Parameters.AddWithValue("@FUP", If(FUPs, ""))
            CMD01.Parameters.AddWithValue("@PolicyNumber", If(POLICY, ""))
            CMD01.ExecuteNonQuery()
            Finally
            Conn.Close()
            Conn.Dispose()
            Conn = Nothing
            End Try
        End If
    End Sub

    Private Sub WebBrowser3_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted

        ' The page is treated as a result only when its text contains "007". AgentPass then takes
        ' the inner text of the element with id "done", and the td cells are loaded into the
        ' grids.
        If WebBrowser3.DocumentText.Contains("007") Then
            AgentPass.Text = WebBrowser3.Document.GetElementById("done").GetAttribute("InnerText")
            StartStatus("Policy Data Found...")
            ShowDataOnDGV()
        Else
            StartStatus("Data Not Found...")
        End If

    End Sub

    ''' <summary>
    ''' Any run-time error jumps to Errx and ends the loop, and rows added before the error stay in
    ''' the grids. A qualifying cell with fewer than 37 "|" fields raises such an error when its
    ''' missing index is read.
    ''' </summary>
    Private Sub ShowDataOnDGV()
        On Error GoTo Errx
        Dim mydata As String, Kdata() As String
        Dim ColA As System.Windows.Forms.HtmlElementCollection = WebBrowser3.Document.GetElementsByTagName("td")
        On Error GoTo Errx
        Dim sno As Integer = 0
        For Each E As HtmlElement In ColA
            mydata = E.GetAttribute("InnerText")
            ' Only td cells longer than 20 characters count as records. sno numbers them from 1
            ' for DataGridView1 column 0.
            If mydata.Length > 20 Then
                sno = sno + 1
                Kdata = mydata.Split("|")
                Dim PA3500 As String, PA3600 As String, PA5900 As String, PA5903 As String, PA5905 As String, PA5901 As String, PAA121 As String, PAA134 As String, Unknown01 As String, Unknown02 As String, Unknown03 As String
                Dim B7500 As String, B7600 As String, B7601 As String, B7602 As String, B7603 As String, B7604 As String, B7502 As String, B7503 As String, B7504 As String, B7505 As String
                Dim C5900 As String, C5903 As String, C5901 As String, C5905 As String, C5906 As String, C5909 As String, C5501 As String, C5502 As String, C5503 As String, C5504 As String, C5505 As String, C5506 As String, Paymod As String
                Dim PolicyNo As String, Insured As String, SumIns As String
                '
                PA3500 = Kdata(0)
                PA3600 = Kdata(1)
                PA5900 = Kdata(2)
                PA5903 = Kdata(3)
                PA5905 = Kdata(4)
                PA5901 = Kdata(5)
                PAA121 = Kdata(6)
                PAA134 = Kdata(7)
                Unknown01 = Kdata(8)
                Unknown02 = Kdata(9)
                Unknown03 = Kdata(10)
                '
                B7500 = Kdata(11)
                B7600 = Kdata(12)
                B7601 = Kdata(13)
                B7602 = Kdata(14)
                B7603 = Kdata(15)
                B7604 = Kdata(16)
                '
                B7502 = Kdata(17)
                B7503 = Kdata(18)
                B7504 = Kdata(19)
                B7505 = Kdata(20)
                C5900 = Kdata(21)
                C5903 = Kdata(22)
                C5901 = Kdata(23)
                C5905 = Kdata(24)
                C5906 = Kdata(25)
                C5909 = Kdata(26)
                C5501 = Kdata(27)
                C5502 = Kdata(28)
                C5503 = Kdata(29)
                C5504 = Kdata(30)
                C5505 = Kdata(31)
                C5506 = Kdata(32)
                '
                Paymod = Kdata(33)
                PolicyNo = Kdata(34)
                Insured = Kdata(35)
                SumIns = Kdata(36)
                ' DataGridView2 gets the 37 fields in their original order. DataGridView1 column 1
                ' gets Kdata(1), the same value as DataGridView2 column 1, which is the
                ' policy-number key the update routines match on.
                DataGridView2.Rows.Add(Kdata(0), Kdata(1), Kdata(2), Kdata(3), Kdata(4), Kdata(5), Kdata(6), Kdata(7), Kdata(8), Kdata(9), Kdata(10), Kdata(11), Kdata(12), Kdata(13), Kdata(14), Kdata(15), Kdata(16), Kdata(17), Kdata(18), Kdata(19), Kdata(20), Kdata(21), Kdata(22), Kdata(23), Kdata(24), Kdata(25), Kdata(26), Kdata(27), Kdata(28), Kdata(29), Kdata(30), Kdata(31), Kdata(32), Kdata(33), Kdata(34), Kdata(35), Kdata(36))
                ' Several DataGridView1 columns mirror DataGridView2 columns: 7 holds Kdata(9)
                ' like DataGridView2 column 9, 9 holds Kdata(12) like column 12, and 11 holds
                ' Kdata(6) like column 6. InsertDataFrom_WB2 and DataGriedV2_Update write the
                ' term, premium and FUP to these pairs.
                DataGridView1.Rows.Add(sno, PA3600, PA5903, PA5905, PA5901, Unknown01, PAA134, Unknown02, Unknown03, B7600, B7500, PAA121, B7502, B7604)
            End If
        Next
        Exit Sub
Errx:   StartStatus("Error Found...")
    End Sub

    ''' <summary>
    ''' For each DataGridView1 row, passes cells 1 to 13 by position to UpdateNew. The local
    ''' variable names do not follow UpdateNew's parameter names, so the argument position decides
    ''' where each value lands.
    ''' </summary>
    Public Sub SrcDataTwoDV()


        Dim DV1 As DataGridView = DataGridView1
        Dim DV2 As DataGridView = DataGridView2

        For i As Integer = 0 To DV1.Rows.Count - 1

            Dim PolicyNo As String, LifeCycle As String, DOC As String, DOM As String, ProdName As String, PolicyTerm As String, FaceAMT As String, PaidToDate As String
            Dim Status As String, Paymode As String, BSA As String, FUP As String, Premium As String

            PolicyNo = DV1.Rows(i).Cells(1).Value
            LifeCycle = DV1.Rows(i).Cells(2).Value
            DOC = DV1.Rows(i).Cells(3).Value
            DOM = DV1.Rows(i).Cells(4).Value
            ProdName = DV1.Rows(i).Cells(5).Value
            PolicyTerm = DV1.Rows(i).Cells(6).Value
            FaceAMT = DV1.Rows(i).Cells(7).Value
            PaidToDate = DV1.Rows(i).Cells(8).Value
            Status = DV1.Rows(i).Cells(9).Value
            Paymode = DV1.Rows(i).Cells(10).Value
            BSA = DV1.Rows(i).Cells(11).Value
            FUP = DV1.Rows(i).Cells(12).Value
            Premium = DV1.Rows(i).Cells(13).Value
            UpdateNew(PolicyNo, LifeCycle, DOC, DOM, ProdName, PolicyTerm, FaceAMT, PaidToDate, Status, Paymode, BSA, FUP, Premium)

        Next
    End Sub
    ''' <summary>
    ''' Writes into every DataGridView2 row whose column 1 equals PolNo. The target columns are the
    ''' ones ShowDataOnDGV filled from the same fields, so DataGridView1 cells 2..12 return to
    ''' DataGridView2 columns 3, 4, 5, 8, 7, 9, 10, 12 and 13, 11, 6 and 17.
    ''' </summary>
    Sub UpdateNew(ByVal PolNo As String, ByVal PolName As String, ByVal PolDOC As String, ByVal PolDOM As String, ByVal PolSA As String, ByVal PolPlan As String,
        ByVal PolTerm As String, ByVal PolPPT As String, ByVal PolPre As String, ByVal PolMode As String, ByVal PolFUP As String, ByVal PolStatus As String, ByVal PolAgency As String)
        Dim DV As DataGridView = DataGridView2
        '9 PolTerm
        For i As Integer = 0 To DV.Rows.Count - 1
            If (DV.Rows(i).Cells(1).Value = PolNo) Then
                DV.Rows(i).Cells(3).Value = PolName
                DV.Rows(i).Cells(4).Value = PolDOC
                DV.Rows(i).Cells(5).Value = PolDOM
                DV.Rows(i).Cells(8).Value = PolSA
                DV.Rows(i).Cells(7).Value = PolPlan
                DV.Rows(i).Cells(9).Value = PolTerm
                DV.Rows(i).Cells(10).Value = PolPPT
                DV.Rows(i).Cells(12).Value = PolPre
                DV.Rows(i).Cells(13).Value = PolPre
                DV.Rows(i).Cells(11).Value = PolMode
                DV.Rows(i).Cells(6).Value = PolFUP
                DV.Rows(i).Cells(17).Value = PolStatus
            End If
        Next
    End Sub
    ''' <summary>
    ''' Keeps only the digits found in the first 12 characters after leading whitespace is removed.
    ''' For example, "  1234-5678 9012xyz" becomes "1234567890".
    ''' </summary>
    Function iPolNo(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart
        Dim ReturnVal As String = " ", TaxVal As String
        SendVal = Mid(SendVal, 1, 12)
        TaxVal = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9]", "")
        ReturnVal = Replace(TaxVal, " ", "")
        Return ReturnVal
    End Function
    ''' <summary>
    ''' Removes everything except letters, backslash, space, dot and slash, then trims and applies
    ''' ProperCase. A fixed list of corrections for misread names follows.
    ''' </summary>
    Function iPolName(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart
        Dim ReturnVal As String = " ", TaxVal As String
        TaxVal = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^A-Za-z\\ ./]", "")
        ReturnVal = TaxVal.TrimStart(" ")
        ReturnVal = ReturnVal.TrimEnd(" ")
        ReturnVal = StrConv(ReturnVal, VbStrConv.ProperCase)
        ' The innermost Replace runs first, so each pair sees the output of the ones before it.
        ' For example, "RAM SINGH" becomes "Ram Singh", then "Ram  Singh" via "Singh", then "Ram
        ' Singh" via the double-space pair. Patterns in lower case can only match inside words
        ' after ProperCase.
        ReturnVal = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(ReturnVal,
            "Sumlt", "Sumit"), "Yuwaj", "Yuvraj"), "Brlj", "Brij"), "Yu’wraj", "Yuvraj"), "Vlkash", "Vikash"), "Slngh", " Singh "), "Singh", " Singh"), "imran", "Imran"),
            "Chetah", "Chetan"), " Nl", "Ni"), " Krl", "Kri"), "Vi’uek", "Vivek"), " Shukia", " Shukla"), "Sirigh", "Singh"), "Ceeta", "Geeta"), "Ówanish", "Awanish"),
            " Hail", " Hari"), "Kavlta", "Kavita"), "Ohushan", "Bhushan"), "Aaiita", "Aditya"), "Srl", "Sri"), " Dihp", "Dilip"), "Adita", "Aditya"), " Cowl", " Goyal"),
            " A)", " (A)"), " JainA", "Jain (A)"), " Jam ", " Jain "), " Jam", " Jain"), " SB ", " S/O "), "5/O", "S/O "), "5/0", "S/O "), " Swam ", " Swarn "),
            "na’Vneet", " Navneet"), " Blr", "Bir"), "De’wl", " Devi "), "Shlsh ", "Shish "), "Kapli ", "Kapil "), "Dhl", "Dhi"), "Artl ", "Arti "), "Slnqh ", " Singh "),
            "Prawen", "Praveen "), "Han Om", "Hari Om"), "Fvlanoj ", "Manoj "), "singh", " Singh"), "yadav", " Yadav"), "rajendra", " Rajendra"), "  ", " "), "Dei", "Devi")
        ' These run after ProperCase and the correction chain, so the relation markers end up as
        ' S/O, W/O and D/O.
        ReturnVal = Replace(ReturnVal, "S/o", "S/O")
        ReturnVal = Replace(ReturnVal, "W/o", "W/O")
        ReturnVal = Replace(ReturnVal, "D/o", "D/O")
        ' These two replacements apply anywhere in the string, including inside words and across
        ' word boundaries.
        ReturnVal = Replace(ReturnVal, "ci", "d")
        ReturnVal = Replace(ReturnVal, "cl", "d")
        Return ReturnVal
    End Function
    ''' <summary>
    ''' Keeps digits and slashes from the first 12 characters after leading whitespace. For example,
    ''' " 12/05/2010 abc" becomes "12/05/2010".
    ''' </summary>
    Function iPolDOC(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart
        Dim ReturnVal As String = " ", TaxVal As String
        SendVal = Mid(SendVal, 1, 12)
        TaxVal = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9\/]", "")
        ReturnVal = Replace(TaxVal, " ", "")
        Return ReturnVal
    End Function
    ''' <summary>
    ''' Maps look-alike characters to digits before the digit filter runs. For example,
    ''' "1,5S,000.00" becomes "1,55,000.00", then "1,55,000", then "155000". An input left with no
    ''' digits returns "0".
    ''' </summary>
    Function iPolSA(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart
        Dim ReturnVal As String = " ", TaxVal As String
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, ".00", "")
        TaxVal = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9]", "")
        ReturnVal = Replace(TaxVal, " ", "")
        If ReturnVal = "" Then
            ReturnVal = "0"
        End If
        Return ReturnVal
    End Function

End Class
