' Builds a multi-page PDF illustration from the form's data and shows it in the embedded PDF
' viewer. Pen815_Load fills the rate, title, agency and TRH pickers. ShowTwoParts then splits the
' rows of DataGridView2 into DataGridView5 and DataGridView6, and each of those grids ends in a
' totals row. StartPro copies headline cells from both grids into the shared sss array and calls
' the page builders in order. ShowTwoParts must therefore run before StartPro, and NewPages1
' prints sss(11) to sss(14) and looks up sss(17), so those entries need values before the cover
' page is drawn.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Data.OleDb
Imports System.Math
Imports Perfect_Agent_Plus.PerFectNew
Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds Indian-style digit grouping: the last three characters form one group and the rest are
    ''' split into pairs from the right, so "1234567" becomes "12,34,567" and "12345678" becomes
    ''' "1,23,45,678". Strings of up to three characters come back unchanged, and a string longer
    ''' than twelve characters yields an empty string because no branch matches. Characters are not
    ''' checked, so a sign or decimal point is grouped like a digit.
    ''' </summary>
    Private Function IC(ByVal a As String)

        Dim b As String
        b = ""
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

        ' Even lengths start with a single leading digit and odd lengths with two, so the digits
        ' left before the final triple always split evenly into pairs.
        If a.Length = 4 Then
            b = Mid$(a, 1, 1) & "," & Mid$(a, 2, 3)
        End If
        If a.Length = 5 Then
            b = Mid$(a, 1, 2) & "," & Mid$(a, 3, 3)
        End If
        If a.Length = 6 Then
            b = Mid$(a, 1, 1) & "," & Mid$(a, 2, 2) & "," & Mid$(a, 4, 3)
        End If
        If a.Length = 7 Then
            b = Mid$(a, 1, 2) & "," & Mid$(a, 3, 2) & "," & Mid$(a, 5, 3)
        End If
        If a.Length = 8 Then
            b = Mid$(a, 1, 1) & "," & Mid$(a, 2, 2) & "," & Mid$(a, 4, 2) & "," & Mid$(a, 6, 3)
        End If
        If a.Length = 9 Then
            b = Mid$(a, 1, 2) & "," & Mid$(a, 3, 2) & "," & Mid$(a, 5, 2) & "," & Mid$(a, 7, 3)
        End If
        If a.Length = 10 Then
            b = Mid$(a, 1, 1) & "," & Mid$(a, 2, 2) & "," & Mid$(a, 4, 2) & "," & Mid$(a, 6, 2) & "," & Mid$(a, 8, 3)
        End If
        If a.Length = 11 Then
            b = Mid$(a, 1, 2) & "," & Mid$(a, 3, 2) & "," & Mid$(a, 5, 2) & "," & Mid$(a, 7, 2) & "," & Mid$(a, 9, 3)
        End If
        If a.Length = 12 Then
            b = Mid$(a, 1, 1) & "," & Mid$(a, 2, 2) & "," & Mid$(a, 4, 2) & "," & Mid$(a, 6, 2) & "," & Mid$(a, 8, 2) & "," & Mid$(a, 10, 3)
        End If
        Return b
    End Function

    Private Sub Pen815_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' StartPro adds NewPages5 only while this box is checked, so that page is included by
        ' default.
        Acopy.Checked = True
        ' Centers the panel horizontally using a fixed width of 1000 for the calculation, and fits
        ' it to the form height less 45; the viewer inside is kept 40 shorter than the panel.
        Panel2.Location = New Point((Me.Width - 1000) / 2, 0)
        Panel2.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel2.Height - 40

        ' Offers 25 rates from 0.00 to 12.00 in steps of 0.50 and selects the first, so the
        ' default rate is 0.00.
        txtinflationrate.Items.Clear()
        txtinflationrate.Items.Add("0.00")
        txtinflationrate.Items.Add("0.50")
        txtinflationrate.Items.Add("1.00")
        txtinflationrate.Items.Add("1.50")
        txtinflationrate.Items.Add("2.00")
        txtinflationrate.Items.Add("2.50")
        txtinflationrate.Items.Add("3.00")
        txtinflationrate.Items.Add("3.50")
        txtinflationrate.Items.Add("4.00")
        txtinflationrate.Items.Add("4.50")
        txtinflationrate.Items.Add("5.00")
        txtinflationrate.Items.Add("5.50")
        txtinflationrate.Items.Add("6.00")
        txtinflationrate.Items.Add("6.50")
        txtinflationrate.Items.Add("7.00")
        txtinflationrate.Items.Add("7.50")
        txtinflationrate.Items.Add("8.00")
        txtinflationrate.Items.Add("8.50")
        txtinflationrate.Items.Add("9.00")
        txtinflationrate.Items.Add("9.50")
        txtinflationrate.Items.Add("10.00")
        txtinflationrate.Items.Add("10.50")
        txtinflationrate.Items.Add("11.00")
        txtinflationrate.Items.Add("11.50")
        txtinflationrate.Items.Add("12.00")
        txtinflationrate.SelectedIndex = 0

        ' The empty last entry lets the user pick no title; Mr. is shown by default.
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."

        FillAgeents(GDComboAgencyCode)

        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "30.9"
    End Sub


    ''' <summary>
    ''' Splits the rows of DataGridView2 at an age boundary: the first (txtFromAge minus txtAge)
    ''' rows go to DataGridView5 and every later row goes to DataGridView6, with columns 0 to 10
    ''' copied unchanged. Each grid then gets one totals row. DataGridView2 must hold at least that
    ''' many rows, because the first loop indexes it directly.
    ''' </summary>
    Private Sub ShowTwoParts()

        Dim i, i1 As Integer
        Dim iTotalPremium, iTotalBasicSA, iAddBonusSet As Integer
        Dim j As Integer
        Dim iAge As Integer
        Dim iPayYears As Integer
        Dim ipremiumTotal, icurrentBonusTotal As Integer

        DataGridView5.Rows.Clear()
        DataGridView6.Rows.Clear()

        iPayYears = 0

        For j = 0 To (DataGridView2.Rows.Count - 1)
            If DataGridView2.Item(9, j).Value = "0" Then
                iPayYears = iPayYears + 1
            Else
                Exit For
            End If
        Next
        iTotalPremium = 0
        iTotalBasicSA = 0
        iAddBonusSet = 0
        i1 = 0

        ' Example: a current age of 30 and a from-age of 45 give iAge = 15. Source rows 0 to 14
        ' fill DataGridView5, with its totals in row 15, and source row 15 onward lands in
        ' DataGridView6 from row 0.
        iAge = (Val(txtFromAge.Text) - Val(txtAge.Text)) 'last age-currentage
        For i = 0 To iAge - 1

            i1 = i1 + 1
            DataGridView5.Rows.Add()
            DataGridView5.Item(0, i).Value = DataGridView2.Item(0, i).Value
            DataGridView5.Item(1, i).Value = DataGridView2.Item(1, i).Value
            DataGridView5.Item(2, i).Value = DataGridView2.Item(2, i).Value
            DataGridView5.Item(3, i).Value = DataGridView2.Item(3, i).Value
            DataGridView5.Item(4, i).Value = DataGridView2.Item(4, i).Value
            DataGridView5.Item(5, i).Value = DataGridView2.Item(5, i).Value
            DataGridView5.Item(6, i).Value = DataGridView2.Item(6, i).Value
            DataGridView5.Item(7, i).Value = DataGridView2.Item(7, i).Value

            ' The totals are Integer variables, so any fractional part is rounded away each time a
            ' running total is assigned.
            iTotalPremium = iTotalPremium + DataGridView2.Item(5, i).Value
            iTotalBasicSA = iTotalBasicSA + DataGridView2.Item(6, i).Value
            iAddBonusSet = iAddBonusSet + DataGridView2.Item(7, i).Value

            DataGridView5.Item(8, i).Value = DataGridView2.Item(8, i).Value
            DataGridView5.Item(9, i).Value = DataGridView2.Item(9, i).Value
            DataGridView5.Item(10, i).Value = DataGridView2.Item(10, i).Value
        Next
        ' Totals row for the first part: only columns 5 to 7 carry sums, and the other cells are
        ' blank.
        DataGridView5.Rows.Add("", "", "", "", "", iTotalPremium, iTotalBasicSA, iAddBonusSet, "", "", "")


        iTotalPremium = 0
        iTotalBasicSA = 0
        iAddBonusSet = 0
        ipremiumTotal = 0
        icurrentBonusTotal = 0

        ' Starts where the first loop stopped, since i1 equals iAge after it. Each Rows.Add just
        ' above creates the target row, so j - iAge maps source row iAge to row 0 here.
        For j = i1 To DataGridView2.Rows.Count - 1

            DataGridView6.Rows.Add()

            DataGridView6.Item(0, j - iAge).Value = DataGridView2.Item(0, j).Value
            DataGridView6.Item(1, j - iAge).Value = DataGridView2.Item(1, j).Value
            DataGridView6.Item(2, j - iAge).Value = DataGridView2.Item(2, j).Value
            DataGridView6.Item(3, j - iAge).Value = DataGridView2.Item(3, j).Value
            DataGridView6.Item(4, j - iAge).Value = DataGridView2.Item(4, j).Value
            DataGridView6.Item(5, j - iAge).Value = DataGridView2.Item(5, j).Value
            DataGridView6.Item(6, j - iAge).Value = DataGridView2.Item(6, j).Value
            DataGridView6.Item(7, j - iAge).Value = DataGridView2.Item(7, j).Value

            iTotalPremium = iTotalPremium + DataGridView2.Item(5, j).Value
            iTotalBasicSA = iTotalBasicSA + DataGridView2.Item(6, j).Value
            iAddBonusSet = iAddBonusSet + DataGridView2.Item(7, j).Value
            ' Columns 9 and 10 are totalled only for this second part; the first part's totals row
            ' leaves them blank.
            ipremiumTotal = ipremiumTotal + DataGridView2.Item(9, j).Value
            icurrentBonusTotal = icurrentBonusTotal + DataGridView2.Item(10, j).Value

            DataGridView6.Item(8, j - iAge).Value = DataGridView2.Item(8, j).Value
            DataGridView6.Item(9, j - iAge).Value = DataGridView2.Item(9, j).Value
            DataGridView6.Item(10, j - iAge).Value = DataGridView2.Item(10, j).Value

        Next
        DataGridView6.Rows.Add("", "", "", "", "", iTotalPremium, iTotalBasicSA, iAddBonusSet, "", ipremiumTotal, icurrentBonusTotal)

    End Sub

    ''' <summary>
    ''' Copies headline cells from the two split grids into sss for the page builders, appends the
    ''' pages, and then overwrites PN815.pdf in the ECircular folder under the application
    ''' directory. Row 0 of both grids and a row near the end of DataGridView5 are read without
    ''' checks, so ShowTwoParts must already have filled them.
    ''' </summary>
    Private Sub StartPro()

        Dim document As PdfDocument
        document = New PdfDocument()


        sss(0) = DataGridView5.Rows(0).Cells(4).Value
        sss(2) = DataGridView5.Rows(0).Cells(3).Value
        sss(4) = DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(3).Value

        sss(6) = DataGridView6.Rows(0).Cells(0).Value
        sss(9) = DataGridView6.Rows(0).Cells(9).Value

        sss(15) = DataGridView5.Rows(0).Cells(4).Value

        ' Pages are appended in call order, so this sequence is the page order of the saved file.
        NewPages1(document)
        NewPages2(document)
        NewPages3(document)
        NewPages4(document)
        NewPages4B(document)

        If Acopy.Checked = True Then
            NewPages5(document)
        End If

        ' When the file already exists, the viewer is first pointed away from it and the file is
        ' deleted before the new document is saved under the same name.
        If System.IO.File.Exists(Application.StartupPath & "/ECircular/PN815.pdf") = True Then
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/PN815.pdf")
            document.Save(Application.StartupPath & "/ECircular/PN815.pdf")
        Else
            document.Save(Application.StartupPath & "/ECircular/PN815.pdf")
        End If

        ' Setting src makes the viewer show the newly saved file.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/PN815.pdf"
    End Sub
    ''' <summary>
    ''' Draws the cover page. It places a background image, prints the plan line, income and age
    ''' range from sss, and then prints the agency details found by the agency code in sss(17).
    ''' </summary>
    Private Sub NewPages1(ByVal document As PdfDocument)

        Dim oledbconn As New OleDbConnection(u.strConnAgent)
        Dim DataSet As New DataSet
        Dim oleaddapter As OleDbDataAdapter

        Dim tablename As String
        Dim DataTable As New DataTable

        ' The address is joined from four columns with commas inside the query. The ? placeholder
        ' is bound by position, not by the parameter name, and a Nothing code is replaced by an
        ' empty string so the parameter always has a value.
        oleaddapter = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", oledbconn)
        oleaddapter.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), ""))
        tablename = "AgencyMaster"
        ' If no AgencyMaster row matches, the agency lines below stay blank.
        oleaddapter.Fill(DataSet, tablename)
        DataTable = DataSet.Tables(tablename)

        Dim page As PdfPage
        page = document.AddPage()
        page.Size = PageSize.A4

        Dim gfx As PdfSharp.Drawing.XGraphics
        gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
        Dim font As XFont
        Dim font6 As XFont
        Dim fontb As XFont
        Dim fono As XFont
        Dim fonta As XFont
        font6 = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        fontb = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        fono = New XFont("Verdana", 10, XFontStyleEx.Bold)
        fonta = New XFont("Verdana", 9, XFontStyleEx.Bold)
        font = New XFont("Verdana", 9, XFontStyleEx.Regular)

        ' Coordinates are in points from the top-left corner, and the background covers most of
        ' the A4 page, so all later text is drawn on top of it.
        gfx.DrawImage(ImageFind("R1"), 10, 50, 571, 718)

        gfx.DrawString(sss(11), fono, XBrushes.Black, New XRect(241, 460, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("for Annual Income of Rs. " & sss(14) & "/-", font, XBrushes.Black, New XRect(215, 475, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("from age " & sss(12) & " to " & sss(13) & "", font, XBrushes.Black, New XRect(241, 490, 0, 0), XStringFormats.TopLeft)


        ' Only the first matching agency row is used; its five columns are printed in query order,
        ' 10 points apart.
        If DataTable.Rows.Count > 0 Then
        gfx.DrawString(DataTable.Rows(0).Item(0).ToString, fonta, XBrushes.Black, New XRect(140, 680, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(DataTable.Rows(0).Item(1).ToString, fonta, XBrushes.Black, New XRect(140, 690, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(DataTable.Rows(0).Item(2).ToString, font, XBrushes.Black, New XRect(140, 700, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(DataTable.Rows(0).Item(3).ToString, font, XBrushes.Black, New XRect(140, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(DataTable.Rows(0).Item(4).ToString, font, XBrushes.Black, New XRect(140, 720, 0, 0), XStringFormats.TopLeft)
        End If

    End Sub

End Class
