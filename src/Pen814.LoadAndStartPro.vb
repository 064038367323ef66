' Builds a multi-page PDF document from a computed schedule and shows it in an embedded viewer.
' The Load handler fills the input lists with defaults. ShowTwoParts splits the rows of
' DataGridView2 into DataGridView5 and DataGridView6, adding a totals row to each. StartPro then
' copies key cells from both grids into the shared sss array, draws the pages in a fixed order,
' saves the file and loads it into the viewer. NewPages1 draws the cover page from sss values and
' an agency record read from the agent database.
Imports System.IO
Imports System.Data.OleDb
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.PerFectNew
Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts commas into a digit string, with the last three digits as one group and pairs before
    ''' them. For example, "1234567" (length 7) gives "12,34,567" and "123456789012" gives
    ''' "1,23,45,67,89,012". Strings of up to three characters come back unchanged. Anything longer
    ''' than twelve gives an empty string, because no branch matches and b keeps its initial value.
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
        If a.Length = 4 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
        End If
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
        Return b
    End Function
    Private Sub Pen814_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the 1000-wide panel across the form; the viewer is then sized to fit 40 points
        ' inside the panel's height.
        Panel2.Location = New Point((Me.Width - 1000) / 2, 0)
        Panel2.Height = Me.Height - 45
        AxAcroPDF1.Height = Panel2.Height - 40
        Acopy.Checked = True
        ' Inflation choices run from 0.00 to 12.00 in steps of 0.50 and are stored as text; index
        ' 0 selects 0.00.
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
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        ' The empty entry allows a name with no title.
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        FillAgeents(GDComboAgencyCode)
        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ' Setting Text picks 30.9, the last of the four entries, as the default.
        ComboTRH.Text = "30.9"


    End Sub
    ''' <summary>
    ''' Row xyz = FromAge - Age is the split point: rows before it go to DataGridView5 and the rest
    ''' to DataGridView6, each followed by a row of column totals. With Age 30 and FromAge 45, rows
    ''' 0 to 14 land in DataGridView5, and rows 15 onward become rows 0, 1, ... of DataGridView6.
    ''' </summary>
    Private Sub ShowTwoParts()


        DataGridView5.Rows.Clear()
        DataGridView6.Rows.Clear()
        Dim ssssss As Integer = 0

        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2(9, i).Value = "0" Then ssssss = ssssss + 1 Else Exit For
        Next
        ' Val returns 0 for blank or non-numeric text, so two blank age boxes give a first part
        ' with no rows.
        Dim xyz As Integer = Val(txtFromAge.Text) - Val(txtAge.Text)

        Dim xxx As Integer
        ' xxx has no initializer, but a VB Integer local starts at 0, so all three running totals
        ' begin at zero.
        Dim xxx11 As Integer = 0
        Dim yyy As Integer = 0
        Dim zzz As Integer = 0

        For i As Integer = 0 To xyz - 1
            ' After this loop, yyy equals xyz and becomes the first source row of the second part.
            yyy += 1
            DataGridView5.Rows.Add()
            DataGridView5(0, i).Value = DataGridView2(0, i).Value
            DataGridView5(1, i).Value = DataGridView2(1, i).Value
            DataGridView5(2, i).Value = DataGridView2(2, i).Value
            DataGridView5(3, i).Value = DataGridView2(3, i).Value
            DataGridView5(4, i).Value = DataGridView2(4, i).Value

            DataGridView5(5, i).Value = DataGridView2(5, i).Value
            DataGridView5(6, i).Value = DataGridView2(6, i).Value
            DataGridView5(7, i).Value = DataGridView2(7, i).Value

            ' Cell values are added through late-bound conversion, so these columns must hold
            ' numbers or numeric text.
            xxx11 += DataGridView2(5, i).Value
            xxx += DataGridView2(6, i).Value
            zzz += DataGridView2(7, i).Value

            DataGridView5(8, i).Value = DataGridView2(8, i).Value
            DataGridView5(9, i).Value = DataGridView2(9, i).Value
            DataGridView5(10, i).Value = DataGridView2(10, i).Value
        Next
        ' Only columns 5 to 7 are totalled here; every other cell of the totals row is an empty
        ' string.
        DataGridView5.Rows.Add("", "", "", "", "", xxx11, xxx, zzz, "", "", "")
        ' The running totals are reused, so they are reset before the second part is summed.
        xxx11 = 0
        xxx = 0
        zzz = 0
        Dim sX As Integer = 0
        Dim sY As Integer = 0

        For i As Integer = yyy To DataGridView2.Rows.Count - 1
            DataGridView6.Rows.Add()
            ' i - xyz maps source row yyy to row 0 of DataGridView6, since yyy equals xyz after
            ' the first loop.
            DataGridView6(0, i - xyz).Value = DataGridView2(0, i).Value
            DataGridView6(1, i - xyz).Value = DataGridView2(1, i).Value
            DataGridView6(2, i - xyz).Value = DataGridView2(2, i).Value
            DataGridView6(3, i - xyz).Value = DataGridView2(3, i).Value
            DataGridView6(4, i - xyz).Value = DataGridView2(4, i).Value

            DataGridView6(5, i - xyz).Value = DataGridView2(5, i).Value
            DataGridView6(6, i - xyz).Value = DataGridView2(6, i).Value
            DataGridView6(7, i - xyz).Value = DataGridView2(7, i).Value

            xxx11 += DataGridView2(5, i).Value
            xxx += DataGridView2(6, i).Value
            zzz += DataGridView2(7, i).Value
            ' The second part also sums columns 9 and 10, which appear only in DataGridView6's
            ' totals row.
            sX += DataGridView2(9, i).Value
            sY += DataGridView2(10, i).Value

            DataGridView6(8, i - xyz).Value = DataGridView2(8, i).Value
            DataGridView6(9, i - xyz).Value = DataGridView2(9, i).Value
            DataGridView6(10, i - xyz).Value = DataGridView2(10, i).Value
        Next
        DataGridView6.Rows.Add("", "", "", "", "", xxx11, xxx, zzz, "", sX, sY)
    End Sub
    ''' <summary>
    ''' Copies header values from the split grids into sss, appends the pages to one PdfDocument,
    ''' writes it to ECircular/PN814.pdf under the startup folder and points the viewer at that
    ''' file.
    ''' </summary>
    Private Sub StartPro()

        ' Any error, including one raised inside the NewPages routines, jumps to the end and shows
        ' its message, so no file is saved and the viewer keeps its previous document.
        On Error GoTo err
        Dim document As PdfDocument = New PdfDocument()

        ' sss(0) and sss(15) both take column 4 of the first row of the first part; sss(2) and
        ' sss(4) take column 3 from that first row and from the row before the last.
        sss(0) = DataGridView5.Rows(0).Cells(4).Value
        sss(2) = DataGridView5.Rows(0).Cells(3).Value
        ' Rows.Count - 2 steps back over the final row, and ShowTwoParts appends its totals row
        ' last.
        sss(4) = DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(3).Value
        ' sss(6) and sss(9) come from the first row of the second part, so an empty DataGridView6
        ' sends control to the error handler.
        sss(6) = DataGridView6.Rows(0).Cells(0).Value
        sss(9) = DataGridView6.Rows(0).Cells(9).Value
        sss(15) = DataGridView5.Rows(0).Cells(4).Value

        ' Pages are appended in call order, so this order is the page order of the saved file.
        NewPages1(document)
        NewPages2(document)
        NewPages3(document)
        NewPages4(document)
        NewPages4B(document)
        ' The fifth page set is added only when Acopy is checked, which Load does by default.
        If Acopy.Checked = True Then
            NewPages5(document)
        End If


        If System.IO.File.Exists(Application.StartupPath & "/ECircular/PN814.pdf") = True Then
            ' The viewer is pointed away from PN814.pdf before the old file is deleted and the new
            ' one is written to the same path.
            AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath & "/ECircular/PN814.pdf")
            document.Save(Application.StartupPath & "/ECircular/PN814.pdf")
        Else
            document.Save(Application.StartupPath & "/ECircular/PN814.pdf")
        End If


        ' Setting src loads the newly saved file into the viewer.
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/PN814.pdf"
        Exit Sub
err:
        ' The company name from Module3 serves as the message box caption.
        MsgBox(Err.Description, MsgBoxStyle.Critical, Module3.q.strCompany)
    End Sub
    ''' <summary>
    ''' Draws the first A4 page: a background image, the title, income and age range from sss(11) to
    ''' sss(14), and the agency's name, religion, address, mobile number and email, looked up by the
    ''' code held in sss(17).
    ''' </summary>
    Private Sub NewPages1(ByVal document As PdfDocument)

        Dim connection As OleDbConnection = New OleDbConnection(Module8.u.strConnAgent)
        Dim ds As New DataSet()
        Dim dt As New DataTable()
        ' The address parts are joined with commas in SQL using the & operator. OleDb fills the ?
        ' placeholder by position, so the parameter name is only a label.
        Dim da As New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", connection)
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        ' Fill opens a closed connection and closes it again afterwards, so no explicit Open is
        ' needed.
        da.Fill(ds, "AgencyMaster")
        dt = ds.Tables("AgencyMaster")
        Dim page As PdfPage = document.AddPage()
        page.Size = PdfSharp.PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)

        Dim fontt As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        Dim fonttBold As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        Dim fontBold As New XFont("Verdana", 10, XFontStyleEx.Bold)
        Dim fontBoldSmall As New XFont("Verdana", 9, XFontStyleEx.Bold)
        Dim fontSmall As New XFont("Verdana", 9, XFontStyleEx.Regular)

        ' Coordinates are in points from the page's top-left corner. The image covers 571 by 718
        ' points from (10, 50), and the text that follows is drawn over it.
        gfx.DrawImage(ImageFind("R1"), 10, 50, 571, 718)
        gfx.DrawString(sss(11), fontBold, XBrushes.Black, New XRect(241, 460, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("for Annual Income of Rs. " & sss(14) & "/-", fontSmall, XBrushes.Black, New XRect(215, 475, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("from age " & sss(12) & " to " & sss(13) & "", fontSmall, XBrushes.Black, New XRect(241, 490, 0, 0), XStringFormats.TopLeft)

        ' An unknown agency code leaves the agency lines blank.
        If dt.Rows.Count > 0 Then
        gfx.DrawString(dt.Rows(0).Item(0).ToString, fontBoldSmall, XBrushes.Black, New XRect(140, 680, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(1).ToString, fontBoldSmall, XBrushes.Black, New XRect(140, 690, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(2).ToString, fontSmall, XBrushes.Black, New XRect(140, 700, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(3).ToString, fontSmall, XBrushes.Black, New XRect(140, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(4).ToString, fontSmall, XBrushes.Black, New XRect(140, 720, 0, 0), XStringFormats.TopLeft)
        End If

    End Sub



End Class
