' Builds a client presentation for an insurance plan: a composed cover picture, then an HTML page
' shown in the embedded browser. On load and on refresh, the plan name chooses the path. The
' general path reads cash-flow rows from the CashFlowMix grid. The child-education path reads them
' from a database table. Both paths first compose the cover into PicCover, stamp plan, client and
' agency details on a copy, save it as a JPEG beside the executable and use that file as the page
' background. IC formats the money figures, and an optional second table lists premiums per
' payment mode from PlanSummary.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb.OleDbConnection
Imports Perfect_Agent_Plus.PerFectNew
''' <summary>
''' The form's controls (plan name, client name, agency combo, grids, check boxes) supply every
''' input. Output goes to PicCover, PicPDF, the saved JPEG and WebBrowser1.
''' </summary>
Public Class MixPresentation
    ''' <summary>
    ''' Slot 17 of sss receives the agency combo text just before each agency query, so the query
    ''' uses the code selected at render time.
    ''' </summary>
    Dim sss(50), Lines(50) As String
    Dim CltName As String
    ''' <summary>
    ''' The agency combo is filled first because both render paths read its text. PicCover starts as
    ''' the stock cover and is then replaced by the composed cover. The cover step must run before
    ''' rendering, because rendering copies PicCover.Image as its background.
    ''' </summary>
    Private Sub MixPresentation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillAgeents(GDComboAgencyCode)
        PicCover.Image = images.PicCoverPage1.Image
        ' The same exact plan-name test appears in Button3_Click and btnCompose_Click, so a new
        ' plan name has to be handled in all three places.
        If PlanName.Text = "CHILD EDUCATIONS" Then
            CoverimagMulti1()
            showprentationInMultiWeb1()
        Else
            CoverimagMulti()
            showprentationInMultiWeb()
        End If

    End Sub
    '==================================With Mix===EndowmentPlan=================
    Private Sub showprentationInMultiWeb()
        Dim S_NrisK, S_AccisK, S_Premt, S_TaxSavd, S_NetPremt, S_SurValTotal, S_LastLoanValTotal, S_MatValTotal, a, b, c As Integer
        sss(17) = GDComboAgencyCode.Text
        Dim footer, List As String
        '-------Company Details-------------------- 
        Dim MyConnectionAgent As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(u.strConnAgent)
        Dim myDataSet As DataSet = New DataSet
        Dim myTable As DataTable = New DataTable
        Dim myAdapter As System.Data.OleDb.OleDbDataAdapter
        ' The ? is a positional OleDb parameter, so the name passed below is only a label and the
        ' order of values matters. The address parts are joined with commas inside the query into
        ' one column, and this column order fixes indexes 0 to 4 drawn on the cover.
        myAdapter = New System.Data.OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", MyConnectionAgent)
        myAdapter.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        ' Only row 0 of the result is drawn, so if several rows match the code, the first returned
        ' row wins.
        myAdapter.Fill(myDataSet, ("AgencyDetails"))
        myTable = myDataSet.Tables("AgencyDetails")

'////////////////////////////////////////////////////
        Dim img As New Bitmap(735, 917)
        Dim gr As Graphics = Graphics.FromImage(img)
        ' The fill colour shows wherever the copied cover does not paint, for example around a
        ' smaller source image.
        gr.Clear(Color.YellowGreen)
        Dim blackPen As New Pen(Color.Black, 2)
        Dim greenPen As New Pen(Color.Yellow, 17)
'///////////////////////////////////////////////////////////
        Dim image1 As New Bitmap(735, 917)
        ' Both rectangles are 735 by 917 pixels, so the cover is copied unscaled, and any larger
        ' source image is cropped to its top-left area.
        Using g As Graphics = Graphics.FromImage(image1)
            g.DrawImage(PicCover.Image, New Rectangle(0, 0, 735, 917), New Rectangle(0, 0, 735, 917), GraphicsUnit.Pixel)
        End Using
        gr.DrawImage(image1, 0, 0, 735, 917)
        image1.Dispose()
        ' The grey copy is drawn first and 3 px lower-right of the dark red one, so it appears as
        ' a drop shadow behind the title.
        DrawText(gr, PlanName.Text, 17, FontStyle.Bold, Brushes.LightGray, New PointF(240, 450))
        DrawText(gr, PlanName.Text, 17, FontStyle.Bold, Brushes.DarkRed, New PointF(237, 447))
        DrawText(gr, clName.Text, 12, FontStyle.Bold, Brushes.Black, New PointF(250, 620))
        DrawText(gr, "PREPARED BY :", 11, FontStyle.Bold, Brushes.Black, New PointF(290, 805))
        ' The five agency fields are stacked at x = 75, 15 to 20 px apart, in query column order:
        ' name, then column 1, address, mobile and email.
        DrawText(gr, myTable.Rows(0).Item(0).ToString, 10, FontStyle.Bold, Brushes.Black, New PointF(75, 820))
        DrawText(gr, myTable.Rows(0).Item(1).ToString, 9, FontStyle.Bold, Brushes.Black, New PointF(75, 835))
        DrawText(gr, myTable.Rows(0).Item(2).ToString, 9, FontStyle.Regular, Brushes.Black, New PointF(75, 855))
        DrawText(gr, myTable.Rows(0).Item(3).ToString, 9, FontStyle.Regular, Brushes.Black, New PointF(75, 870))
        DrawText(gr, myTable.Rows(0).Item(4).ToString, 9, FontStyle.Regular, Brushes.Black, New PointF(75, 885))
        ' The drawing objects are released, but img is kept because it becomes PicPDF's image
        ' below.
        gr.Dispose()
        blackPen.Dispose()
        greenPen.Dispose()
        ' The file must be written before the HTML is built, because the page loads the cover from
        ' this path. Each render overwrites the same file.
        img.Save(Application.StartupPath & "\ImageName.jpg", Imaging.ImageFormat.Jpeg)
        ' The old picture is taken before the new one is assigned and disposed only afterwards, so
        ' the control never holds a disposed image.
        Dim oldPdf As Image = PicPDF.Image
        PicPDF.Image = img
        If oldPdf IsNot Nothing Then oldPdf.Dispose()

        ' The style block defines class myTable, used by both data tables for the header colour,
        ' collapsed borders and cell padding.
        List = "<!doctype html>" & _
        "<html>" & _
        "<head>" & _
        "<title>My First Web Page</title>" & _
        "</head>" & vbLf & _
       "<!-- Codes by HTML.am -->" & vbLf & _
        "<!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags -->" & vbLf & _
        "<style type='text/css'> " & vbLf & _
        ".myTable{background-color:#eee;border-collapse:collapse; } " & vbLf & _
        ".myTable th { background-color:#62A5A4;color:white; }" & vbLf & _
        ".myTable td, .myTable th { padding:5px;border:1px solid #000; }" & vbLf & _
        "</style>" & vbLf & _
         "<!-- End Styles -->"

        ' This first table has one empty cell. Its fixed size plus the BACKGROUND attribute make
        ' the saved JPEG appear as the cover page at the top of the document.
        List = List & "<body bgcolor='#E6E6FA'>" & _
        "<TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'>" _
        & "<TR><TD></TD></TR></TABLE >"
        List = List & "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Cash Flow Summary</h3>"
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        List = List & "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
        ' CheckBox1 decides whether the Surrender Value column (cell 7) is shown, giving 10
        ' columns when checked and 9 otherwise.
        If CheckBox1.Checked = True Then
            List = List & "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Surrender Value</th><th>Loan Value</th><th>Maturity Value</th>"
            ' The loop stops at Rows.Count - 2, so the grid's last row is left out of both the
            ' body and the totals, and the loop does not run with fewer than two rows. Cells 4, 5,
            ' 6 and 9 are summed as Integer through implicit conversion; for example, premiums
            ' 1000 and 1500 give S_Premt 2500, shown by IC as 2,500.
            For a = 0 To CashFlowMix.Rows.Count - 2
                S_Premt += CashFlowMix.Rows(a).Cells(4).Value
                S_TaxSavd += CashFlowMix.Rows(a).Cells(5).Value
                S_NetPremt += CashFlowMix.Rows(a).Cells(6).Value
                S_MatValTotal += CashFlowMix.Rows(a).Cells(9).Value
                List = List & "<TR><TD>" & CashFlowMix.Rows(a).Cells(0).Value & "</TD><TD>" & CashFlowMix.Rows(a).Cells(1).Value & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(2).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(3).Value) & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(4).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(5).Value) & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(6).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(7).Value) & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(8).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(9).Value) & "</TD></TR>"
            Next
            ' The totals row has one cell per header; blanks sit under the columns that have no
            ' total, so the figures line up under Premium, Tax Saved, Net Premium and Maturity
            ' Value.
            List = List & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" _
            & IC(S_Premt) & "</th><th>" & IC(S_TaxSavd) & "</th><th>" & IC(S_NetPremt) & "</th><th>" & "" & "</th><th>" _
            & "" & "</th><th>" & IC(S_MatValTotal) & "</th>"
        Else
            ' Same body as the checked branch but with cell 7 skipped, so each row and the totals
            ' row have 9 cells to match these headers.
            List = List & "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Loan Value</th><th>Maturity Value</th>"
            For a = 0 To CashFlowMix.Rows.Count - 2
                S_Premt += CashFlowMix.Rows(a).Cells(4).Value
                S_TaxSavd += CashFlowMix.Rows(a).Cells(5).Value
                S_NetPremt += CashFlowMix.Rows(a).Cells(6).Value
                S_MatValTotal += CashFlowMix.Rows(a).Cells(9).Value
                List = List & "<TR><TD>" & CashFlowMix.Rows(a).Cells(0).Value & "</TD><TD>" & CashFlowMix.Rows(a).Cells(1).Value & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(2).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(3).Value) & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(4).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(5).Value) & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(6).Value) & "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(8).Value) & _
                "</TD><TD>" & IC(CashFlowMix.Rows(a).Cells(9).Value) & "</TD></TR>"
            Next
            ' This is the 9-cell totals row, with only one blank between Net Premium and Maturity
            ' Value because the Surrender Value column is absent.
            List = List & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" _
            & IC(S_Premt) & "</th><th>" & IC(S_TaxSavd) & "</th><th>" & IC(S_NetPremt) & "</th><th>" & "" _
            & "</th><th>" & IC(S_MatValTotal) & "</th>"
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If Acopy.Checked = True Then
            ' The cash-flow table is closed here before the premium table opens.
            List = List & "</table>"
            List = List & "<BR><BR><BR><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3>"
            List = List & "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
            List = List & "<th>Plan/Term/PPT</th><th>Sum Assured</th><th>Yearly Premium</th><th>Half-Yearly Premium</th><th>Quarterly Premium" _
            & "</th><th>ECS Premium</th><th>Monthly Premium</th><th>Single Premium</th>"
            ' Every PlanSummary row except the last becomes a body row. Cell 1 is written as text,
            ' and cells 2 to 8 are passed through IC.
            For b = 0 To PlanSummary.Rows.Count - 2
                List = List & "<TR><TD>" & PlanSummary.Rows(b).Cells(1).Value & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(2).Value) _
                          & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(3).Value) & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(4).Value) _
                          & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(5).Value) & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(6).Value) _
                          & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(7).Value) & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(8).Value) & "</TD></TR>"
            Next
            ' The last row is read as the totals row. Its cell 1 is replaced by the word Total,
            ' and the grid needs at least one row for this index to exist.
            c = PlanSummary.Rows.Count - 1
            List = List & "<th>" & "Total" & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(2).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(3).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(4).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(5).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(6).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(7).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(8).Value) & "</th>"
            List = List & "</table>"
        End If
        ' Closes the body and document after the last table, with spacing below it.
        footer = "<BR><BR><BR></body></html>"
        ' Setting DocumentText loads the page immediately; the JPEG and back.gif references
        ' resolve as local file paths under the startup folder.
        WebBrowser1.DocumentText = List & vbLf & footer
    End Sub
    ''' <summary>
    ''' Inserts commas into a digit string with a final group of three and groups of two before it.
    ''' Lengths 0 to 3 come back unchanged, lengths 4 to 12 are grouped, and any longer input
    ''' returns an empty string. Integer arguments are converted to text first.
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim t As String = ""
        ' No grouping is needed up to three characters, so the text is returned as it is.
        If a.Length = 0 Then
            t = a
        End If
        If a.Length = 1 Then
            t = a
        End If
        If a.Length = 2 Then
            t = a
        End If
        If a.Length = 3 Then
            t = a
        End If
        If a.Length = 4 Then
            ' For four characters, one leading digit is followed by the last three: 1234 gives
            ' 1,234.
            t = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
        End If
        If a.Length = 5 Then
            t = Mid(a, 1, 2) & "," & Mid(a, 3, 3)
        End If
        If a.Length = 6 Then
            ' For six characters the result is 1-2-3: 123456 gives 1,23,456.
            t = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 3)
        End If
        If a.Length = 7 Then
            t = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 3)
        End If
        If a.Length = 8 Then
            ' For eight characters: 12345678 gives 1,23,45,678. Odd lengths from 5 up start with a
            ' two-digit group, even lengths with a one-digit group.
            t = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 3)
        End If
        If a.Length = 9 Then
            t = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 3)
        End If
        If a.Length = 10 Then
            t = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 3)
        End If
        If a.Length = 11 Then
            t = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 2) & "," & Mid(a, 9, 3)
        End If
        If a.Length = 12 Then
            t = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 2) & "," & Mid(a, 10, 3)
        End If
        ' Any length not matched above leaves t as the empty string.
        Return t
    End Function
    ''' <summary>
    ''' Draws one string in Arial at the given size and style. The font is created and disposed per
    ''' call, while the brush stays owned by the caller.
    ''' </summary>
    Private Sub DrawText(ByVal g As Graphics, ByVal s As String, ByVal size As Single, ByVal style As FontStyle, ByVal br As Brush, ByVal pt As PointF)
        Using f As New Font("Arial", size, style)
            g.DrawString(s, f, br, pt)
        End Using
    End Sub
    ''' <summary>
    ''' Re-renders the page from the current grids, check boxes and agency selection, reusing the
    ''' cover already in PicCover.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If PlanName.Text = "CHILD EDUCATIONS" Then
            showprentationInMultiWeb1()
        Else
            showprentationInMultiWeb()
        End If
        
    End Sub
    ''' <summary>
    ''' Composes the general cover: the full-size PicCoverPage2 background plus a banner picked by
    ''' plan name, stored into PicCover for the render step.
    ''' </summary>
    Private Sub CoverimagMulti()
        LblPlanType.Text = "Mix"
        Dim coverimage As Image
        ' The banner is chosen only for these two exact plan names.
        If PlanName.Text = "DHAN VARSHA" Then
            coverimage = images.PicMoney1.Image
        End If
        If PlanName.Text = "OLD AND JOY" Then
            coverimage = images.PicMix4.Image
        End If

        '//////////////////////////////
        Dim img As New Bitmap(735, 917)
        Dim gr As Graphics = Graphics.FromImage(img)
        gr.Clear(Color.YellowGreen)
        Dim blackPen As New Pen(Color.Black, 2)
        Dim greenPen As New Pen(Color.Yellow, 17)
        '/////////////////////////////
        Dim image1 As New Bitmap(735, 917)
        Using g As Graphics = Graphics.FromImage(image1)
            ' The background is copied unscaled at pixel size, cropped to 735 by 917.
            g.DrawImage(images.PicCoverPage2.Image, New Rectangle(0, 0, 735, 917), New Rectangle(0, 0, 735, 917), GraphicsUnit.Pixel)
        End Using
        gr.DrawImage(image1, 0, 0, 735, 917)
        '/////////////
        Dim image2 As New Bitmap(617, 218)
        Using g As Graphics = Graphics.FromImage(image2)
            g.DrawImage(coverimage, New Rectangle(0, 0, 617, 218), New Rectangle(0, 0, 617, 218), GraphicsUnit.Pixel)
        End Using
        gr.DrawImage(image2, 70, 155, 617, 218)
        gr.Dispose()
        blackPen.Dispose()
        greenPen.Dispose()
        image1.Dispose()
        image2.Dispose()
        ' The composed bitmap is kept as PicCover's image, which the render routines copy next.
        PicCover.Image = img
    End Sub

    ''' <summary>
    ''' Opens the Mixcoverimage form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Mixcoverimage.Show()
    End Sub

    ''' <summary>
    ''' The client name is stored in saveFileName before composing, and the compose routine is
    ''' chosen by the same plan-name test used on load.
    ''' </summary>
    Private Sub btnCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompose.Click
        saveFileName = clName.Text
        If PlanName.Text = "CHILD EDUCATIONS" Then
            PerfectMultiPlansChildEdu()
        Else
            PerfectMultiPlans()
        End If
        
    End Sub
    '==================================For Child Edu With Mix===EndowmentPlan=================
    Private Sub showprentationInMultiWeb1()
        Dim S_NrisK, S_AccisK, S_Premt, S_TaxSavd, S_NetPremt, S_SurValTotal, S_LastLoanValTotal, S_MatValTotal, S_NetMat, a, b, c As Integer
        ' The agency code is captured in slot 17 as in the general path, and the same agency query
        ' follows.
        sss(17) = GDComboAgencyCode.Text
        Dim footer, List As String
        '-------Company Details-------------------- 
        Dim MyConnectionAgent As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(u.strConnAgent)
        Dim myDataSet As DataSet = New DataSet
        Dim myTable, myTable1 As DataTable
        Dim myAdapter, myAdapter1 As System.Data.OleDb.OleDbDataAdapter
        myTable = New DataTable
        myAdapter = New System.Data.OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", MyConnectionAgent)
        myAdapter.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        myAdapter.Fill(myDataSet, ("AgencyDetails"))
        myTable = myDataSet.Tables("AgencyDetails")
        '---ChildEduCashflow--
        myTable1 = New DataTable
        ' Reads every row of the summary table ordered by age, with no filter. The selected column
        ' order fixes indexes 0 to 9, and index 9 is rendered as Net Maturity.
        myAdapter1 = New System.Data.OleDb.OleDbDataAdapter("select  GS1Age, GS1PlanYears, GS1NRC, GS1ARC, GS1YLYPrm, GS1TaxSaved, GS1NetOutgo, GS1cashOptionAmount, GS1MatAmt, GS1DateofQuot from GScashflowtablesummary order by gs1age", MyConnectionAgent)
        myAdapter1.Fill(myDataSet, ("ChildEdu"))
        myTable1 = myDataSet.Tables("ChildEdu")
        ' Column 9 values whose text starts with "-" are replaced by "0" in the in-memory table
        ' only. This runs before both summing and display, so -5000 shows and totals as 0.
        For a = 0 To myTable1.Rows.Count - 1
            If Mid(myTable1.Rows(a).Item(9).ToString, 1, 1) = "-" Then
                myTable1.Rows(a).Item(9) = "0"
            End If
        Next
        ' Val parses the leading numeric text, and empty or non-numeric text counts as 0. The
        ' Double result is rounded when stored back into the Integer total, so 1200.5 added to 0
        ' is stored as 1200.
        For a = 0 To myTable1.Rows.Count - 1
            S_Premt += Val(myTable1.Rows(a).Item(4).ToString)
            S_TaxSavd += Val(myTable1.Rows(a).Item(5).ToString)
            S_NetPremt += Val(myTable1.Rows(a).Item(6).ToString)
            S_MatValTotal += Val(myTable1.Rows(a).Item(8).ToString)
            S_NetMat += Val(myTable1.Rows(a).Item(9).ToString)
        Next
        ' The cover stamping from here on matches the general path: shadowed plan name, client
        ' name and agency block.
        Dim img As New Bitmap(735, 917)
        Dim gr As Graphics = Graphics.FromImage(img)
        gr.Clear(Color.YellowGreen)
        Dim blackPen As New Pen(Color.Black, 2)
        Dim greenPen As New Pen(Color.Yellow, 17)
        '/////////////
        Dim image1 As New Bitmap(735, 917)
        Using g As Graphics = Graphics.FromImage(image1)
            g.DrawImage(PicCover.Image, New Rectangle(0, 0, 735, 917), New Rectangle(0, 0, 735, 917), GraphicsUnit.Pixel)
        End Using
        gr.DrawImage(image1, 0, 0, 735, 917)
        image1.Dispose()
        DrawText(gr, PlanName.Text, 17, FontStyle.Bold, Brushes.LightGray, New PointF(240, 450))
        DrawText(gr, PlanName.Text, 17, FontStyle.Bold, Brushes.DarkRed, New PointF(237, 447))
        DrawText(gr, clName.Text, 12, FontStyle.Bold, Brushes.Black, New PointF(250, 620))
        DrawText(gr, "PREPARED BY :", 11, FontStyle.Bold, Brushes.Black, New PointF(290, 805))
        DrawText(gr, myTable.Rows(0).Item(0).ToString, 10, FontStyle.Bold, Brushes.Black, New PointF(75, 820))
        DrawText(gr, myTable.Rows(0).Item(1).ToString, 9, FontStyle.Bold, Brushes.Black, New PointF(75, 835))
        DrawText(gr, myTable.Rows(0).Item(2).ToString, 9, FontStyle.Regular, Brushes.Black, New PointF(75, 855))
        DrawText(gr, myTable.Rows(0).Item(3).ToString, 9, FontStyle.Regular, Brushes.Black, New PointF(75, 870))
        DrawText(gr, myTable.Rows(0).Item(4).ToString, 9, FontStyle.Regular, Brushes.Black, New PointF(75, 885))
        gr.Dispose()
        blackPen.Dispose()
        greenPen.Dispose()
        ' The JPEG is saved before the HTML is built, because the page background loads from this
        ' file.
        img.Save(Application.StartupPath & "\ImageName.jpg", Imaging.ImageFormat.Jpeg)
        PicPDF.Image = img

        List = "<!doctype html>" & _
        "<html>" & _
        "<head>" & _
        "<title>My First Web Page</title>" & _
        "</head>" & vbLf & _
       "<!-- Codes by HTML.am -->" & vbLf & _
        "<!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags -->" & vbLf & _
        "<style type='text/css'> " & vbLf & _
        ".myTable{background-color:#eee;border-collapse:collapse; } " & vbLf & _
        ".myTable th { background-color:#62A5A4;color:white; }" & vbLf & _
        ".myTable td, .myTable th { padding:5px;border:1px solid #000; }" & vbLf & _
        "</style>" & vbLf & _
         "<!-- End Styles -->"

        ' The cover table works as in the general path, showing the saved JPEG at full page size.
        List = List & "<body bgcolor='#E6E6FA'>" & _
        "<TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'>" _
        & "<TR><TD></TD></TR></TABLE >"
        List = List & "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Cash Flow Summary</h3>"
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        List = List & "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
        ' This layout has a fixed 10 columns with no CheckBox1 choice; the Loan Value column shows
        ' the query's cash-option amount.
        List = List & "<th>PI Age</th><th>Child Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th><th>Tax Saved</th><th>Net Premium</th><th>Loan Value</th><th>Maturity Amount</th><th>Net Maturity</th>"
        ' Every query row is listed, unlike the grid loops that skip the final row. The totals row
        ' that follows uses the sums computed before drawing.
        For a = 0 To myTable1.Rows.Count - 1
            List = List & "<TR><TD>" & myTable1.Rows(a).Item(0).ToString & "</TD><TD>" & myTable1.Rows(a).Item(1).ToString & _
            "</TD><TD>" & IC(myTable1.Rows(a).Item(2).ToString) & "</TD><TD>" & IC(myTable1.Rows(a).Item(3).ToString) & _
            "</TD><TD>" & IC(myTable1.Rows(a).Item(4).ToString) & "</TD><TD>" & IC(myTable1.Rows(a).Item(5).ToString) & _
            "</TD><TD>" & IC(myTable1.Rows(a).Item(6).ToString) & "</TD><TD>" & IC(myTable1.Rows(a).Item(7).ToString) & _
            "</TD><TD>" & IC(myTable1.Rows(a).Item(8).ToString) & "</TD><TD>" & IC(myTable1.Rows(a).Item(9).ToString) & "</TD></TR>"
        Next
        '++++++++++++++++++++++++++++++++++++
        List = List & "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" _
            & IC(S_Premt) & "</th><th>" & IC(S_TaxSavd) & "</th><th>" & IC(S_NetPremt) & "</th><th>" & "" & "</th><th>" _
            & IC(S_MatValTotal) & "</th><th>" & IC(S_NetMat) & "</th>"
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If Acopy.Checked = True Then
            ' Closes the cash-flow table before the optional premium table.
            List = List & "</table>"
            List = List & "<BR><BR><BR><h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3>"
            List = List & "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"
            List = List & "<th>Plan/Term/PPT</th><th>Sum Assured</th><th>Yearly Premium</th><th>Half-Yearly Premium</th><th>Quarterly Premium" _
            & "</th><th>ECS Premium</th><th>Monthly Premium</th><th>Single Premium</th>"
            ' The premium table is built from PlanSummary exactly as in the general path, all rows
            ' but the last.
            For b = 0 To PlanSummary.Rows.Count - 2
                List = List & "<TR><TD>" & PlanSummary.Rows(b).Cells(1).Value & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(2).Value) _
                          & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(3).Value) & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(4).Value) _
                          & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(5).Value) & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(6).Value) _
                          & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(7).Value) & "</TD><TD>" & IC(PlanSummary.Rows(b).Cells(8).Value) & "</TD></TR>"
            Next
            ' The last PlanSummary row again supplies the Total figures.
            c = PlanSummary.Rows.Count - 1
            List = List & "<th>" & "Total" & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(2).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(3).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(4).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(5).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(6).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(7).Value) & "</th><th>" _
                      & IC(PlanSummary.Rows(c).Cells(8).Value) & "</th>"
            List = List & "</table>"
        End If
        footer = "<BR><BR><BR></body></html>"
        ' Loads the finished page into the embedded browser.
        WebBrowser1.DocumentText = List & vbLf & footer

    End Sub

    ''' <summary>
    ''' Builds the cover for the child-education path, with the same layout as CoverimagMulti plus a
    ''' banner for the child plan.
    ''' </summary>
    Private Sub CoverimagMulti1()
        LblPlanType.Text = "Mix"
        Dim coverimage As Image
        ' Three exact plan names select a banner here; Load calls this routine only for CHILD
        ' EDUCATIONS.
        If PlanName.Text = "CHILD EDUCATIONS" Then
            coverimage = images.PicChil2.Image
        End If
        If PlanName.Text = "DHAN VARSHA" Then
            coverimage = images.PicMoney1.Image
        End If
        If PlanName.Text = "OLD AND JOY" Then
            coverimage = images.PicMix4.Image
        End If
        '//////////////////////////////
        Dim img As New Bitmap(735, 917)
        Dim gr As Graphics = Graphics.FromImage(img)
        gr.Clear(Color.YellowGreen)
        Dim blackPen As New Pen(Color.Black, 2)
        Dim greenPen As New Pen(Color.Yellow, 17)
        '/////////////////////////////
        Dim image1 As New Bitmap(735, 917)
        Using g As Graphics = Graphics.FromImage(image1)
            g.DrawImage(images.PicCoverPage2.Image, New Rectangle(0, 0, 735, 917), New Rectangle(0, 0, 735, 917), GraphicsUnit.Pixel)
        End Using
        gr.DrawImage(image1, 0, 0, 735, 917)
        '/////////////
        Dim image2 As New Bitmap(617, 218)
        Using g As Graphics = Graphics.FromImage(image2)
            g.DrawImage(coverimage, New Rectangle(0, 0, 617, 218), New Rectangle(0, 0, 617, 218), GraphicsUnit.Pixel)
        End Using
        gr.DrawImage(image2, 70, 155, 617, 218)
        gr.Dispose()
        blackPen.Dispose()
        greenPen.Dispose()
        image1.Dispose()
        image2.Dispose()
        ' PicCover receives the composition that showprentationInMultiWeb1 copies next.
        PicCover.Image = img
    End Sub
End Class
