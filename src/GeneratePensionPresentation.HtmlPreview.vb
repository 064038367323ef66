' Builds an HTML preview of a pension benefit illustration and shows it in the form's embedded
' browser. Button3_Click turns the rows of two grids, one for the years before retirement and one
' for the years during it, into HTML tables, and the last row of each grid supplies a Total line.
' When Acopy is checked, it also adds a premium-by-mode table read from the grids of Mainpr.
' Monetary cells pass through IC, which inserts comma separators into a digit string. The whole
' page is rebuilt on every click and assigned to WebBrowser1.DocumentText.
Imports System.IO.Stream
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Management
Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the page in tmpstr1 in this order: styles and an image block, the pre-retirement
    ''' table, the retirement table, the optional mode table, then the closing tags. Each of the two
    ''' grids needs at least one row, because its last row is read as the totals and an empty grid
    ''' would ask for Rows(-1).
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim tmpstr1 As String
        ' The first table is an empty fixed-size block whose background image is loaded from the
        ' application's startup folder, so the image file must sit beside the executable.
        tmpstr1 = "<!doctype html>" & _
       "<html>" & _
        "<head><title>My First Web Page</title></head>" & _
        "<!-- Codes by HTML.am -->" & _
        "<!-- Start Styles. Move the 'style' tags and everything between them to between the 'head' tags -->" & _
        "<style type='text/css'>" & _
        " .myTable{background-color:#eee;border-collapse:collapse; }" & _
        " .myTable th { background-color:#62A5A4;color:white; }" & _
        " .myTable td, .myTable th { padding:5px;border:1px solid #000; }" & _
       "</style>" & _
      "<!-- End Styles -->" & _
      "<body bgcolor='#E6E6FA'>" & _
      "<TABLE BORDER='0' cellpadding='1' CELLSPACING='1'  WIDTH='735' HEIGHT='917' BACKGROUND='" & Application.StartupPath & "\ImageName.jpg'><TR><TD></TD></TR></TABLE >" & _
      "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Benefits Before the Retirement Period</h3>" & _
      "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >" & _
      "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th>" & _
      "<th>Tax Saved</th><th>Net Premium</th><th>Loan Value</th>"
        Dim f As Integer = 0, txtpn As String, nrd As Integer, ard As Integer, pmts As Integer, tt As Integer
        ' Stops at Count - 2 so the grid's last row is kept out of the body; that row is rendered
        ' separately as the Total line below. Columns 1 and 2 go in as they are, and columns 3 to
        ' 8 are formatted by IC.
        For i As Integer = 0 To DataGridView1.Rows.Count - 2


            f = 0 : nrd = 0 : ard = 0 : tt = 0
            tmpstr1 &= "<TR>" & _
            "<TD>" & DataGridView1.Rows(i).Cells(1).Value & "</TD>" & "<TD>" & DataGridView1.Rows(i).Cells(2).Value & "</TD>" & _
             "<TD>" & (IC(DataGridView1.Rows(i).Cells(3).Value)) & "</TD>" & "<TD>" & (IC(DataGridView1.Rows(i).Cells(4).Value)) & _
            "</TD>" & "<TD>" & (IC(DataGridView1.Rows(i).Cells(5).Value)) & "</TD>" & _
            "<TD>" & IC(DataGridView1.Rows(i).Cells(6).Value) & "</TD>" & "<TD>" & IC(DataGridView1.Rows(i).Cells(7).Value) & _
            "</TD>" & "<TD>" & (IC(DataGridView1.Rows(i).Cells(8).Value)) & "</TD></TR>"

        Next

        ' The Total line takes only cells 5, 6 and 7 (Premium, Tax Saved, Net Premium) from the
        ' last row, and the other cells are blank so the eight cells line up with the eight
        ' headers.
        tmpstr1 &= "<th>" & "" & _
                 "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & (IC(DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value)) & _
                 "</th><th>" & (IC(DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(6).Value)) & "</th><th>" & _
                 (IC(DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(7).Value)) & "</th><th>" & _
                  "" & "</th></table>"

        tmpstr1 &= "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Benefits during the Retirement Period</h3>" & _
      "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"

        ' Twelve headers. The row loop fills them from cells 1 to 7, the yearly cash text box,
        ' then cells 9, 7, 10 and 8, so Used Premium repeats the Net Premium value and Loan Value
        ' comes from cell 8.
        tmpstr1 &= "<th>Year</th><th>Age</th><th>Risk Covered Normal</th><th>Risk Covered Accidental</th><th>Premium</th>" & _
     "<th>Tax Saved</th><th>Net Premium</th>" & _
     "<th>Desired Income</th><th>Amount Received</th><th>Used Premium</th>" & _
     "<th>Net Receiveble</th><th>Loan Value</th>"
        For i As Integer = 0 To DataGridView2.Rows.Count - 2


            f = 0 : nrd = 0 : ard = 0 : tt = 0
            ' Desired Income is the same txtYlyCashReqd value on every row, formatted by IC like
            ' the grid values.
            tmpstr1 &= "<TR>" & _
            "<TD>" & DataGridView2.Rows(i).Cells(1).Value & "</TD>" & "<TD>" & DataGridView2.Rows(i).Cells(2).Value & "</TD>" & _
             "<TD>" & (IC(DataGridView2.Rows(i).Cells(3).Value)) & "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(4).Value)) & _
             "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(5).Value)) & "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(6).Value)) & _
             "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(7).Value)) & _
             "</TD>" & "<TD>" & (IC((txtYlyCashReqd.Text))) & "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(9).Value)) & "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(7).Value)) & _
             "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(10).Value)) & "</TD>" & "<TD>" & (IC(DataGridView2.Rows(i).Cells(8).Value)) & _
             "</TD></TR>"

        Next

        ' Matches the row layout: blanks under Year, the two risk columns, Desired Income and Loan
        ' Value, the label under Age, and last-row cells 5, 6, 7, 9, 7 and 10 for the rest.
        tmpstr1 &= "<th>" & "" & "</th><th>" & "Total :" & "</th><th>" & "" & "</th><th>" & "" & "</th><th>" & (IC(DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(5).Value)) & _
                  "</th><th>" & (IC(DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(6).Value)) & "</th><th>" & _
                  (IC(DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(7).Value)) & "</th><th>" & "" & "</th><th>" & (IC(DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(9).Value)) & "</th><th>" & _
                  (IC(DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(7).Value)) & "</th><th>" & (IC(DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(10).Value)) & "</th><th></th>" & _
                  "</table>"
        If Acopy.Checked = True Then
            tmpstr1 &= "<BR><BR><BR>"
            tmpstr1 &= "<h3>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; All Mode Premium </h3>" & _
                        "<table WIDTH='735' class='myTable' background='" & Application.StartupPath & "\Images\back.gif' >"

            tmpstr1 &= "<th>Plan/Term/PPT</th><th>Sum Assured</th><th>Yearly Premium</th><th>Half-Yearly Premium</th><th>Quarterly Premium</th>" & _
         "<th>ECS Premium</th><th>Monthly Premium</th>" & _
         "<th>Single Premium</th>"
            ' Runs to Count - 1, so every row of Mainpr.DataGridView1 becomes a body row, while
            ' the totals come from the first row of Mainpr.DataGridView2 instead.
            For i As Integer = 0 To Mainpr.DataGridView1.Rows.Count - 1


                tmpstr1 &= "<TR>" & _
                "<TD>" & Mainpr.DataGridView1.Rows(i).Cells(1).Value & "</TD>" & "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(2).Value)) & "</TD>" & _
                 "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(3).Value)) & "</TD>" & "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(4).Value)) & _
                 "</TD>" & "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(5).Value)) & "</TD>" & "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(6).Value)) & _
                 "</TD>" & "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(7).Value)) & _
                 "</TD>" & "<TD>" & (IC(Mainpr.DataGridView1.Rows(i).Cells(8).Value)) & _
                 "</TD></TR>"

            Next

            ' The Total label sits under Plan/Term/PPT, and cells 2 to 8 of the totals row fill
            ' the remaining seven headers.
            tmpstr1 &= "<th>Total</th>" & _
                      "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(2).Value)) & "</th>" & _
                      "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(3).Value)) & "</th>" & _
                      "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(4).Value)) & "</th>" & _
                      "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(5).Value)) & "</th>" & _
                      "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(6).Value)) & "</th>" & _
                      "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(7).Value)) & "</th>" & "<th>" & (IC(Mainpr.DataGridView2.Rows(0).Cells(8).Value)) & "</th>"
            tmpstr1 &= "</table>"
        End If
        Dim tmpstr2 As String = "<BR><BR><BR></body></html>"
        ' Setting DocumentText replaces the page that was shown, so repeated clicks never pile up
        ' content.
        Me.WebBrowser1.DocumentText = tmpstr1 & tmpstr2
    End Sub
    ''' <summary>
    ''' Groups a digit string by its length. The last three characters form one group and the rest
    ''' split into pairs from the right, so 1234567 becomes 12,34,567 and 12345678 becomes
    ''' 1,23,45,678. Strings of up to three characters come back unchanged. Every character counts
    ''' toward the length, so the input should be an unsigned whole number. A string longer than
    ''' twelve characters matches no branch and yields an empty string, and a Nothing argument fails
    ''' at a.Length.
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim b As String = ""
        If a.Length = 0 Then
            b = a
        End If
        If a.Length = 1 Then
            b = a
        End If
        If a.Length = 2 Then
            b = a
        End If
        If a.Length = 3 Then
            b = a
        End If
        If a.Length = 4 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
        End If
        ' From four characters on, odd lengths take a two-character lead group and even lengths a
        ' one-character lead: 12345 gives 12,345 and 123456 gives 1,23,456.
        If a.Length = 5 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 3)
        End If
        If a.Length = 6 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 3)
        End If
        If a.Length = 7 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 3)
        End If
        If a.Length = 8 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 3)
        End If
        If a.Length = 9 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 3)
        End If
        If a.Length = 10 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 3)
        End If
        If a.Length = 11 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 2) & "," & Mid(a, 9, 3)
        End If
        If a.Length = 12 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 2) & "," & Mid(a, 10, 3)
        End If

        ' Only one branch can match a given length, so b holds that branch's result or stays
        ' empty.
        Return b
    End Function

    ''' <summary>
    ''' Does nothing at load, so the preview appears only after Button3 is clicked.
    ''' </summary>
    Private Sub GeneratePensionPresentation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Nothing runs when the browser finishes rendering the generated page.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so no event is tied to it in this class, and its body is empty.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
