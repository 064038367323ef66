' Builds shared, application-wide grids and text fragments used to lay out premium tables and turn
' them into HTML pages. The three Make routines give the shared grids fixed ten-column layouts:
' DGV1 and DGV2 get identical columns, while DGV3 drops the surrender column, shifts Loan and
' Maturity left and adds Net Maturity at index 9. Once rows are in DGV1, DGV1_Summary appends a
' totals row, and DGV1_HTML reads the grid by column index, wraps it in a styled table and
' surrounds it with HTML_Start and HTML_End. Every member is Shared, so all callers see the same
' grids and arrays. The matching Make routine must run before any row is added or read by index.
Partial Public Class AllCal
    ''' <summary>
    ''' The grids are created once, when the class is first used, and are never recreated here.
    ''' Repeated calls reuse the same instances, so rows left by an earlier calculation stay until
    ''' some caller clears them.
    ''' </summary>
    Public Shared DGV1 As New DataGridView
    Public Shared DGV2 As New DataGridView
    Public Shared DGV3 As New DataGridView
    ''' <summary>
    ''' Each of these arrays has ten slots, indices 0 through 9, so any index stored in AC_Count or
    ''' used against them must stay within 0 to 9.
    ''' </summary>
    Public Shared AC_Typs(9) As String
    Public Shared AC_SA(9) As Integer
    Public Shared AC_Y(9) As Integer
    Public Shared AC_H(9) As Integer
    Public Shared AC_Q(9) As Integer
    Public Shared AC_E(9) As Integer
    Public Shared AC_S(9) As Integer
    Public Shared AC_Count As Integer = 0
    ''' <summary>
    ''' The stylesheet text defines two table classes. In the Two class, the first row and also the
    ''' last row get the dark gradient header styling. That suits a grid whose final row is the
    ''' Total row appended by DGV1_Summary.
    ''' </summary>
    Public Shared CSS As String = ".CSSTableGeneratorOne {margin:0px;padding:0px;width:100%;border:1px solid #000000;-moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;-moz-border-radius-bottomright:0px;-webkit-border-bottom-right-radius:0px;border-bottom-right-radius:0px;-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;-moz-border-radius-topleft:0px;-webkit-border-top-left-radius:0px;border-top-left-radius:0px;}.CSSTableGeneratorOne table{border-collapse: collapse;border-spacing: 0;width:100%;height:100%;margin:0px;padding:0px;}.CSSTableGeneratorOne tr:last-child td:last-child {-moz-border-radius-bottomright:0px;	-webkit-border-bottom-right-radius:0px;	border-bottom-right-radius:0px;}.CSSTableGeneratorOne table tr:first-child td:first-child {	-moz-border-radius-topleft:0px;	-webkit-border-top-left-radius:0px;	border-top-left-radius:0px;}.CSSTableGeneratorOne table tr:first-child td:last-child {-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;}.CSSTableGeneratorOne tr:last-child td:first-child{-moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;}.CSSTableGeneratorOne tr:hover td{background-color:#ffffff;}.CSSTableGeneratorOne td{vertical-align:middle;background-color:#c7eded;border:1px solid #000000;border-width:0px 1px 1px 0px;text-align:left;padding:11px;font-size:11px;font-family:Arial;font-weight:bold;color:#000000;}.CSSTableGeneratorOne tr:last-child td{border-width:0px 1px 0px 0px;}.CSSTableGeneratorOne tr td:last-child{border-width:0px 0px 1px 0px;}.CSSTableGeneratorOne tr:last-child td:last-child{border-width:0px 0px 0px 0px;}.CSSTableGeneratorOne tr:first-child td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);	background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');	background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;border:0px solid #000000;text-align:left;border-width:0px 0px 1px 1px;font-size:12px;font-family:Arial;font-weight:bold;color:#ffffff;}.CSSTableGeneratorOne tr:first-child:hover td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);	background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');	background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;}.CSSTableGeneratorOne tr:first-child td:first-child{border-width:0px 0px 1px 0px;}.CSSTableGeneratorOne tr:first-child td:last-child{border-width:0px 0px 1px 1px;}.CSSTableGeneratorTwo {margin:0px;padding:0px;width:100%;border:1px solid #000000;-moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;-moz-border-radius-bottomright:0px;	-webkit-border-bottom-right-radius:0px;border-bottom-right-radius:0px;-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;-moz-border-radius-topleft:0px;-webkit-border-top-left-radius:0px;border-top-left-radius:0px;}.CSSTableGeneratorTwo table{border-collapse: collapse;border-spacing: 0;	width:100%;	height:100%;	margin:0px;padding:0px;}.CSSTableGeneratorTwo tr:last-child td:last-child {-moz-border-radius-bottomright:0px;	-webkit-border-bottom-right-radius:0px;	border-bottom-right-radius:0px;}.CSSTableGeneratorTwo table tr:first-child td:first-child {	-moz-border-radius-topleft:0px;	-webkit-border-top-left-radius:0px;	border-top-left-radius:0px;}.CSSTableGeneratorTwo table tr:first-child td:last-child {-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;}.CSSTableGeneratorTwo tr:last-child td:first-child{-moz-border-radius-bottomleft:0px;	-webkit-border-bottom-left-radius:0px;	border-bottom-left-radius:0px;}.CSSTableGeneratorTwo tr:hover td{background-color:#ffffff;}.CSSTableGeneratorTwo td{vertical-align:middle;background-color:#c7eded;border:1px solid #000000;border-width:0px 1px 1px 0px;text-align:left;padding:11px;font-size:11px;font-family:Arial;font-weight:bold;color:#000000;}.CSSTableGeneratorTwo tr:last-child td{border-width:0px 1px 0px 0px;}.CSSTableGeneratorTwo tr td:last-child{border-width:0px 0px 1px 0px;}.CSSTableGeneratorTwo tr:last-child td:last-child{	border-width:0px 0px 0px 0px;}.CSSTableGeneratorTwo tr:first-child td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);	background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');	background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;border:0px solid #000000;text-align:left;border-width:0px 0px 1px 1px;font-size:12px;font-family:Arial;font-weight:bold;color:#ffffff;}.CSSTableGeneratorTwo tr:first-child:hover td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);	background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');	background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;}.CSSTableGeneratorTwo tr:first-child td:first-child{border-width:0px 0px 1px 0px;}.CSSTableGeneratorTwo tr:first-child td:last-child{	border-width:0px 0px 1px 1px;}.CSSTableGeneratorTwo tr:last-child td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);	background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');	background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;border:0px solid #000000;text-align:left;border-width:0px 0px 1px 1px;font-size:12px;font-family:Arial;font-weight:bold;color:#ffffff;}.CSSTableGeneratorTwo tr:last-child:hover td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);	background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');	background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;}.CSSTableGeneratorTwo tr:last-child td:first-child{border-width:0px 0px 1px 0px;}.CSSTableGeneratorTwo tr:last-child td:last-child{border-width:0px 0px 1px 1px;}"
    ''' <summary>
    ''' The stylesheet path is concatenated into the string when the shared fields initialize, so it
    ''' holds the startup folder as it was on first use of the class. This is the prefix that
    ''' DGV1_HTML wraps around its table.
    ''' </summary>
    Public Shared HTML_Start As String = "<!DOCTYPE HTML><html><head><meta http-equiv='content-type' content='text/html' /><meta name='author' content='Alex Morgan' /><title>Perfect Premium Calculator</title><link href='" & Application.StartupPath & "/mystyle.css' rel='stylesheet' type='text/css' /></head><body>"
    ''' <summary>
    ''' HTML_Start1 and HTML_Start2 use a fixed asset path instead of the startup folder, and differ
    ''' only in which stylesheet file they link.
    ''' </summary>
    Public Shared HTML_Start1 As String = "<!DOCTYPE HTML><html><head><meta http-equiv='content-type' content='text/html' /><meta name='author' content='Alex Morgan' /><title>Perfect Premium Calculator</title><link href='file:///android_asset/mystyleOne.css' rel='stylesheet' type='text/css' /></head><body>"
    Public Shared HTML_Start2 As String = "<!DOCTYPE HTML><html><head><meta http-equiv='content-type' content='text/html' /><meta name='author' content='Alex Morgan' /><title>Perfect Premium Calculator</title><link href='file:///android_asset/mystyleTwo.css' rel='stylesheet' type='text/css' /></head><body>"
    ''' <summary>
    ''' The closing fragment adds a line break before closing body and html, so every page built
    ''' with HTML_Start ends the same way.
    ''' </summary>
    Public Shared HTML_End As String = "<br></body></html>"
    Public Shared rowcount1 As Integer = 0
    Public Shared rowcount2 As Integer = 0
    Public Shared KKKK As Integer = 0

    ''' <summary>
    ''' Both lists are single comma-separated literals split at class initialization into string
    ''' arrays. Their entries stay text, so callers must convert a value such as "35" before doing
    ''' arithmetic with it.
    ''' </summary>
    Public Shared PlanNo() As String = ("818,822,823,815,816,185,184,102,159,41,50,168,167,186,14,48,88,89,90,91,103,162,165,133,136,149,802,807,812,811,817,814,902,903,179,192,75,93,106,107,108,820,821,169,810,171,175,913,43,190,164,805,806,178,2,5,8,114,166,174,176,177,172,170,181,194,195,193,191,188,187,189,901,27,52,95,153,154,155,156,157,161,160,163,140,101,109,121,131,143,146,147,148,150,152,196,197,199,801,803,804,808,809").Split(",")
    ''' <summary>
    ''' An entry sitting between two adjacent commas splits into an empty string, not a number.
    ''' </summary>
    Public Shared MaxTerm() As String = ("35,25,35,35,15,27,27,45,18,50,50,25,25,30,55,50,30,30,25,30,25,25,35,30,40,57,20,25,35,20,25,35,65,65,20,20,20,25,15,20,25,20,25,35,0,10,15,10,24,35,25,20,20,20,0,80,1,35,10,20,0,35,100,0,100,,10,30,61,20,20,20,65,0,1,25,20,12,15,20,25,1,20,99,10,50,20,25,25,10,0,35,35,30,25,12,20,10,8,10,220,10,10").Split(",")

    Public Shared Sub DGV1_Make()
        ' Setting ColumnCount to 10 creates the columns that DGV1_Summary and DGV1_HTML later
        ' address by index 0 to 9. Without this call, those index lookups fail.
        DGV1.ColumnCount = 10
        DGV1.Columns(0).HeaderText = "Year"
        DGV1.Columns(0).ReadOnly = True
        DGV1.Columns(0).Width = 90
        DGV1.Columns(1).HeaderText = "Age"
        DGV1.Columns(1).ReadOnly = True
        DGV1.Columns(1).Width = 90
        DGV1.Columns(2).HeaderText = "Natural Risk"
        DGV1.Columns(2).ReadOnly = True
        DGV1.Columns(2).Width = 140
        DGV1.Columns(3).HeaderText = "Acc. Risk"
        DGV1.Columns(3).ReadOnly = True
        DGV1.Columns(3).Width = 40
        DGV1.Columns(4).HeaderText = "Yearly Premium"
        DGV1.Columns(4).ReadOnly = True
        DGV1.Columns(4).Width = 40
        DGV1.Columns(5).HeaderText = "Tax"
        DGV1.Columns(5).ReadOnly = True
        DGV1.Columns(5).Width = 40
        DGV1.Columns(6).HeaderText = "Net Premium"
        DGV1.Columns(6).ReadOnly = True
        DGV1.Columns(6).Width = 70
        DGV1.Columns(7).HeaderText = "Surrender Value"
        DGV1.Columns(7).ReadOnly = True
        DGV1.Columns(7).Width = 70
        DGV1.Columns(8).HeaderText = "Loan"
        DGV1.Columns(8).ReadOnly = True
        DGV1.Columns(8).Width = 90
        DGV1.Columns(9).HeaderText = "Maturity"
        DGV1.Columns(9).ReadOnly = True
        DGV1.Columns(9).Width = 90
    End Sub
    ''' <summary>
    ''' DGV2 uses the same headers and widths as DGV1, so code written for DGV1's column indexes
    ''' maps one-to-one onto DGV2.
    ''' </summary>
    Public Shared Sub DGV2_Make()
        DGV2.ColumnCount = 10
        DGV2.Columns(0).HeaderText = "Year"
        DGV2.Columns(0).ReadOnly = True
        DGV2.Columns(0).Width = 90
        DGV2.Columns(1).HeaderText = "Age"
        DGV2.Columns(1).ReadOnly = True
        DGV2.Columns(1).Width = 90
        DGV2.Columns(2).HeaderText = "Natural Risk"
        DGV2.Columns(2).ReadOnly = True
        DGV2.Columns(2).Width = 140
        DGV2.Columns(3).HeaderText = "Acc. Risk"
        DGV2.Columns(3).ReadOnly = True
        DGV2.Columns(3).Width = 40
        DGV2.Columns(4).HeaderText = "Yearly Premium"
        DGV2.Columns(4).ReadOnly = True
        DGV2.Columns(4).Width = 40
        DGV2.Columns(5).HeaderText = "Tax"
        DGV2.Columns(5).ReadOnly = True
        DGV2.Columns(5).Width = 40
        DGV2.Columns(6).HeaderText = "Net Premium"
        DGV2.Columns(6).ReadOnly = True
        DGV2.Columns(6).Width = 70
        DGV2.Columns(7).HeaderText = "Surrender Value"
        DGV2.Columns(7).ReadOnly = True
        DGV2.Columns(7).Width = 70
        DGV2.Columns(8).HeaderText = "Loan"
        DGV2.Columns(8).ReadOnly = True
        DGV2.Columns(8).Width = 90
        DGV2.Columns(9).HeaderText = "Maturity"
        DGV2.Columns(9).ReadOnly = True
        DGV2.Columns(9).Width = 90
    End Sub
    ''' <summary>
    ''' Indexes 7 to 9 here mean something different from DGV1 and DGV2. Code that reads cell 7 as a
    ''' surrender value or cell 9 as maturity would read Loan and Net Maturity instead.
    ''' </summary>
    Public Shared Sub DGV3_Make()
        DGV3.ColumnCount = 10
        DGV3.Columns(0).HeaderText = "Year"
        DGV3.Columns(0).ReadOnly = True
        DGV3.Columns(0).Width = 90
        DGV3.Columns(1).HeaderText = "Age"
        DGV3.Columns(1).ReadOnly = True
        DGV3.Columns(1).Width = 90
        DGV3.Columns(2).HeaderText = "Natural Risk"
        DGV3.Columns(2).ReadOnly = True
        DGV3.Columns(2).Width = 140
        DGV3.Columns(3).HeaderText = "Acc. Risk"
        DGV3.Columns(3).ReadOnly = True
        DGV3.Columns(3).Width = 40
        DGV3.Columns(4).HeaderText = "Yearly Premium"
        DGV3.Columns(4).ReadOnly = True
        DGV3.Columns(4).Width = 40
        DGV3.Columns(5).HeaderText = "Tax"
        DGV3.Columns(5).ReadOnly = True
        DGV3.Columns(5).Width = 40
        DGV3.Columns(6).HeaderText = "Net Premium"
        DGV3.Columns(6).ReadOnly = True
        DGV3.Columns(6).Width = 70
        DGV3.Columns(7).HeaderText = "Loan"
        DGV3.Columns(7).ReadOnly = True
        DGV3.Columns(7).Width = 70
        DGV3.Columns(8).HeaderText = "Maturity"
        DGV3.Columns(8).ReadOnly = True
        DGV3.Columns(8).Width = 90
        DGV3.Columns(9).HeaderText = "Net Maturity"
        DGV3.Columns(9).ReadOnly = True
        DGV3.Columns(9).Width = 90
    End Sub
    ''' <summary>
    ''' Sums columns 4, 5, 6 and 9 over every row currently in DGV1, then appends one Total row
    ''' holding those sums and blanks elsewhere. Call it once per fill. A second call would include
    ''' the earlier Total row's own numbers and double the sums.
    ''' </summary>
    Public Shared Sub DGV1_Summary()
        Dim TP, TT, TNP As Integer
        Dim TM As Integer = 0
        TNP = 0
        TT = 0
        TP = 0
        TM = 0
        For i As Integer = 0 To DGV1.Rows.Count - 1
            ' Val reads leading numeric characters and stops at the first one it cannot parse. For
            ' example, "1500" gives 1500, but "1,500" gives 1 and "Total" gives 0, so cells must
            ' hold plain numerals. The Double result is narrowed into the Integer total, so
            ' fractions are rounded away.
            TP = TP + Val(DGV1.Rows(i).Cells(4).Value)
            TT = TT + Val(DGV1.Rows(i).Cells(5).Value)
            TNP = TNP + Val(DGV1.Rows(i).Cells(6).Value)
            TM = TM + Val(DGV1.Rows(i).Cells(9).Value)
        Next
        ' For example, premiums 1000 and 1200 with tax 100 and 120 give a row reading Total,
        ' blanks, 2200, 220, and so on. The Total row carries no text in the Age, risk, surrender
        ' or loan columns.
        DGV1.Rows.Add("Total", "", "", "", TP, TT, TNP, "", "", TM)
    End Sub

    ''' <summary>
    ''' Only the exact, case-sensitive text "Y" selects the ten-column version with Surrender Value.
    ''' Any other value, including "y" or an empty string, produces the nine-column version that
    ''' skips cell 7.
    ''' </summary>
    Public Shared Function DGV1_HTML(ByVal WithSurrender As String) As String
        ' The heading and the opening div are shared by both branches. The div uses the Two table
        ' class, whose last-row styling makes an appended Total row look like the header.
        Dim hh As String = "<h3 align='center'>Cash Flow Summary</h3><div class='CSSTableGeneratorTwo' >"
        If WithSurrender = "Y" Then
            hh = hh + "<table><tr><td>Year</td><td>Age</td><td>Risk Covered Normal</td><td>Risk Covered Accidental</td><td>Premium</td><td>Tax Saved</td><td>Net Premium</td><td>Surrender Value</td><td>Loan Value</td><td>Maturity Value</td></tr>"
            For i As Integer = 0 To DGV1.Rows.Count - 1
                ' Skipping the new-row placeholder keeps an empty editing row out of the page.
                ' Cell values are concatenated as their text, so a Nothing cell becomes an empty
                ' td.
                If Not DGV1.Rows(i).IsNewRow Then hh = hh + "<tr><td>" & DGV1.Rows(i).Cells(0).Value & "</td><td>" & DGV1.Rows(i).Cells(1).Value & "</td><td>" & DGV1.Rows(i).Cells(2).Value & "</td><td>" & DGV1.Rows(i).Cells(3).Value & "</td><td>" & DGV1.Rows(i).Cells(4).Value & "</td><td>" & DGV1.Rows(i).Cells(5).Value & "</td><td>" & DGV1.Rows(i).Cells(6).Value & "</td><td>" & DGV1.Rows(i).Cells(7).Value & "</td><td>" & DGV1.Rows(i).Cells(8).Value & "</td><td>" & DGV1.Rows(i).Cells(9).Value & "</td></tr>"
            Next
            hh = hh + "</table></div>"
        Else
            ' The header here has nine cells, matching the nine cells written per row below. If a
            ' column is added to one, it must be added to the other.
            hh = hh + "<table><tr><td>Year</td><td>Age</td><td>Risk Covered Normal</td><td>Risk Covered Accidental</td><td>Premium</td><td>Tax Saved</td><td>Net Premium</td><td>Loan Value</td><td>Maturity Value</td></tr>"
            For i As Integer = 0 To DGV1.Rows.Count - 1
                ' Cell 7 is deliberately left out, so Loan Value comes from cell 8 and Maturity
                ' Value from cell 9, keeping this path aligned with DGV1's layout.
                If Not DGV1.Rows(i).IsNewRow Then hh = hh + "<tr><td>" & DGV1.Rows(i).Cells(0).Value & "</td><td>" & DGV1.Rows(i).Cells(1).Value & "</td><td>" & DGV1.Rows(i).Cells(2).Value & "</td><td>" & DGV1.Rows(i).Cells(3).Value & "</td><td>" & DGV1.Rows(i).Cells(4).Value & "</td><td>" & DGV1.Rows(i).Cells(5).Value & "</td><td>" & DGV1.Rows(i).Cells(6).Value & "</td><td>" & DGV1.Rows(i).Cells(8).Value & "</td><td>" & DGV1.Rows(i).Cells(9).Value & "</td></tr>"
            Next
            hh = hh + "</table></div>"
        End If

        ' Wrapping happens after either branch, so both versions get the same head, stylesheet
        ' link and closing tags.
        hh = HTML_Start + hh + HTML_End
        Return hh
    End Function

    Public Shared Sub DGV2_Summary()

    End Sub
    Public Shared Sub DoMultiSummary()

    End Sub
    Public Shared Sub DoMultiFamilySummary()

    End Sub
    Public Shared Sub DoSingleSummary()

    End Sub

    Public Shared Function HTML() As String

    End Function
End Class
