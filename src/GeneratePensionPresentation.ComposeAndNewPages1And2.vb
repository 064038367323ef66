' Builds a multi-page PDF presentation from the form's inputs and two grids, then offers to save
' it. The compose handler copies ages, name, income and list selections into the shared sss array;
' StartPro then fills more sss slots from grid rows and calls the page builders in a fixed order.
' NewPages1 and NewPages2 each look up the agency record for the code in sss(17) and draw it, with
' text built from sss values, over a full-page background image. Every sss slot a page reads must
' therefore be set before the page builders run.
Imports System.Data.OleDb
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

    Private Sub btnCompose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCompose.Click
        ' Val turns blank or non-numeric text into 0, so an empty From age makes sss(1) and
        ' sss(10) equal -1. Example: From age 60 gives sss(1)=59, sss(5)=sss(7)=sss(12)=60. Page 2
        ' prints sss(1) as the age up to which premiums are paid from own funds.
        sss(1) = Val(txtFromAge.Text) - 1
        sss(3) = Val(txtAge.Text)
        sss(5) = Val(txtFromAge.Text)
        sss(7) = Val(txtFromAge.Text)
        sss(8) = Val(txtToAge.Text)
        sss(10) = Val(txtFromAge.Text) - 1
        sss(11) = txttitle.Text & " " & txtName.Text
        ' This value becomes the default file name offered by the save dialog in StartPro.
        Common.saveFileName = txtName.Text
        sss(12) = Val(txtFromAge.Text)
        sss(13) = Val(txtToAge.Text)
        sss(14) = Val(txtYlyCashReqd.Text)
        sss(16) = ComboTRH.Text
        sss(17) = GDComboAgencyCode.Text
        ' Called last because StartPro and the page builders read the slots set above, such as
        ' sss(17) for the agency lookup.
        StartPro()

    End Sub
    Private Sub StartPro()
        ' Any failure jumps to the end and shows its message: an empty grid, a database error, a
        ' missing image or a failed save. No file is written, and the dialog is not disposed.
        On Error GoTo leav
        Dim mainpresentation As New PdfDocument
        ' sss(0) and sss(15) read the same cell (first row, sixth column); page 2 prints sss(0) as
        ' the yearly premium.
        sss(0) = DataGridView1.Rows(0).Cells(5).Value
        sss(2) = DataGridView1.Rows(0).Cells(3).Value
        ' Rows.Count - 2 skips the last row. When the grid shows its empty new-row entry last,
        ' this is the last data row. With only one row the index is -1, which raises an error and
        ' lands in the handler.
        sss(4) = DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(3).Value
        sss(6) = DataGridView2.Rows(0).Cells(2).Value
        sss(9) = DataGridView2.Rows(0).Cells(9).Value
        sss(15) = DataGridView1.Rows(0).Cells(5).Value

        ' The call order sets the page order in the saved document, since each builder appends its
        ' page with AddPage.
        NewPages1(mainpresentation)
        NewPages2(mainpresentation)
        NewPages3(mainpresentation)
        NewPages4(mainpresentation)

        ' The fifth page is added only when the Acopy box is ticked.
        If Acopy.Checked = True Then
            NewPages5(mainpresentation)
        End If
        Dim File As New SaveFileDialog
        File.Title = "Save PDF File As"
        File.DefaultExt = "pdf"
        File.FileName = Common.saveFileName
        File.Filter = "Pdf Files|*.pdf"
        File.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        File.OverwritePrompt = True
        ' Cancelling the dialog skips the save and the message. The built document is then
        ' dropped.
        If File.ShowDialog = Windows.Forms.DialogResult.OK Then
            mainpresentation.Save(File.FileName)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, u.strCompany)
        End If
        File.Dispose()
        Exit Sub
leav:
        MsgBox(Err.Description, MsgBoxStyle.Critical, u.strCompany)
    End Sub
    Private Sub NewPages1(ByVal document As PdfDocument)
        ' The connection is never opened here; Fill opens a closed connection for the query and
        ' closes it afterwards.
        Dim FAo As New OleDbConnection(u.strConnAgent)
        Dim Ado As OleDbDataAdapter
        Dim newdataset As DataSet = New DataSet
        Dim newdatatable As DataTable = New DataTable
        Dim count As Integer
        ' OleDb binds ? markers by position, so the parameter name added below is not matched
        ' against the SQL. Only its order counts. The & operators join the four address columns,
        ' separated by commas, into the single Address column.
        Ado = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", FAo)
        Ado.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        Ado.Fill(newdataset, "AgencyMaster")
        newdatatable = newdataset.Tables("AgencyMaster")
        ' The fixed strings that follow are printed when no AgencyMaster row matches the code.
        ' When several rows match, only the first is used.
        count = newdatatable.Rows.Count
        Dim rnames As String = "Sample Advisors"
        Dim rreligion As String = "S.I.A."
        Dim rAddress As String = "Sample City-000000"
        Dim rMobile As String = "0000000000"
        Dim rIdea As String = "sales@agency.example"
        If count > 0 Then
            rnames = newdatatable.Rows(0).Item(0).ToString
            rreligion = newdatatable.Rows(0).Item(1).ToString
            rAddress = newdatatable.Rows(0).Item(2).ToString
            rMobile = newdatatable.Rows(0).Item(3).ToString
            rIdea = newdatatable.Rows(0).Item(4).ToString
        End If


        Dim page As PdfPage
        Dim gfx As XGraphics
        ' Page and page are the same variable, because VB names ignore case. A4 is about 595 by
        ' 842 points.
        Page = document.AddPage
        Page.Size = PageSize.A4

        ' Every later DrawString and DrawImage position is in points, measured from the page's
        ' top-left corner.
        gfx = XGraphics.FromPdfPage(Page)
        ' Create a font
        Dim font8 As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        Dim font8B As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        Dim font12B As New XFont("Verdana", 10, XFontStyleEx.Bold)
        Dim font10B As New XFont("Verdana", 9, XFontStyleEx.Bold)
        Dim font10N As New XFont("Verdana", 9, XFontStyleEx.Regular)

        ' The background is drawn first so the text drawn after it sits on top. At (10, 50), 571
        ' by 718 points, it nearly fills the A4 width. An error from ImageFind reaches StartPro's
        ' handler.
        gfx.DrawImage(ImageFind("R4"), 10, 50, 571, 718)
        ' A zero-size XRect with TopLeft makes the point the top-left corner of the text. Nothing
        ' wraps or clips, so a long name simply runs further right.
        gfx.DrawString(sss(11), font12B, XBrushes.Black, New XRect(241, 460, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("for Annual Income of Rs. " & sss(14) & "/-", font10N, XBrushes.Black, New XRect(215, 475, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("from age " & sss(12) & " to " & sss(13) & "", font10N, XBrushes.Black, New XRect(241, 490, 0, 0), XStringFormats.TopLeft)

        gfx.DrawString(rnames, font10B, XBrushes.Black, New XRect(140, 680, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rreligion, font10B, XBrushes.Black, New XRect(140, 690, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rAddress, font10N, XBrushes.Black, New XRect(140, 700, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rMobile, font10N, XBrushes.Black, New XRect(140, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rIdea, font10N, XBrushes.Black, New XRect(140, 720, 0, 0), XStringFormats.TopLeft)
    End Sub


    ''' <summary>
    ''' Runs the same agency lookup as NewPages1, with the same default text when no row matches. It
    ''' then draws a second page: the agency block near the top, a fixed-layout narrative with
    ''' figures from sss, and bold footnotes at the bottom.
    ''' </summary>
    Private Sub NewPages2(ByVal document As PdfDocument)
        Dim FAo As New OleDbConnection(u.strConnAgent)
        Dim Ado As OleDbDataAdapter
        Dim newdataset As DataSet = New DataSet
        Dim newdatatable As DataTable = New DataTable
        Dim count As Integer
        Ado = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", FAo)
        Ado.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        Ado.Fill(newdataset, "AgencyMaster")
        newdatatable = newdataset.Tables("AgencyMaster")
        count = newdatatable.Rows.Count
        Dim rnames As String = "Sample Advisors"
        Dim rreligion As String = "S.I.A."
        Dim rAddress As String = "Sample City-000000"
        Dim rMobile As String = "0000000000"
        Dim rIdea As String = "sales@agency.example"
        If count > 0 Then
            rnames = newdatatable.Rows(0).Item(0).ToString
            rreligion = newdatatable.Rows(0).Item(1).ToString
            rAddress = newdatatable.Rows(0).Item(2).ToString
            rMobile = newdatatable.Rows(0).Item(3).ToString
            rIdea = newdatatable.Rows(0).Item(4).ToString
        End If


        Dim page As PdfPage
        Dim gfx As XGraphics
        Page = document.AddPage
        Page.Size = PageSize.A4

        gfx = XGraphics.FromPdfPage(Page)
        ' Create a font
        Dim font8 As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        Dim font8B As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        Dim font12B As New XFont("Verdana", 10, XFontStyleEx.Bold)
        Dim font10B As New XFont("Verdana", 9, XFontStyleEx.Bold)
        Dim font10N As New XFont("Verdana", 9, XFontStyleEx.Regular)

        ' Uses the R4A background. The agency block moves to y=90 through y=130, ahead of the
        ' narrative.
        gfx.DrawImage(ImageFind("R4A"), 10, 50, 571, 718)
        gfx.DrawString(rnames, font10B, XBrushes.Black, New XRect(140, 90, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rreligion, font10B, XBrushes.Black, New XRect(140, 100, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rAddress, font10N, XBrushes.Black, New XRect(140, 110, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rMobile, font10N, XBrushes.Black, New XRect(140, 120, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(rIdea, font10N, XBrushes.Black, New XRect(140, 130, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Perfect Plan Happy Retirement-IV", font10B, XBrushes.Teal, New XRect(240, 160, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("This Proposal Provides financial security to your family during your productive span", font10N, XBrushes.Black, New XRect(190, 200, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("and a peaceful self dependent  retired lifestyle for self and  your spouse when  you ", font10N, XBrushes.Black, New XRect(190, 220, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("decide  to retire.", font10N, XBrushes.Black, New XRect(190, 240, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("The proposal envisages premium payment of Rs " & sss(0) & ". /- p.a.  from your own", font10N, XBrushes.Black, New XRect(190, 260, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("funds till the age of " & sss(1) & " years. witch would provide  the assured a high risk cover of", font10N, XBrushes.Black, New XRect(190, 280, 0, 0), XStringFormats.TopLeft)
        ' sss(2) and sss(4) come from the fourth column of the first and last data rows of
        ' DataGridView1, so the cover is shown rising from the first row's value to the last
        ' row's.
        gfx.DrawString("Rs. " & sss(2) & " / - starting from  the age of " & sss(3) & " and finally growing to a hefty amount ", font10N, XBrushes.Black, New XRect(190, 300, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("of Rs. " & sss(4) & " as the age of " & sss(1) & ".", font10N, XBrushes.Black, New XRect(190, 320, 0, 0), XStringFormats.TopLeft)
        ' This block starts at x=35 instead of 190. sss(6) and sss(9) come from the first row of
        ' DataGridView2 (third and tenth columns), and sss(8) is the To age typed on the form.
        gfx.DrawString("when you attain " & sss(6) & " years of age in the year " & sss(7) & " you start receiving tax free annual", font10N, XBrushes.Black, New XRect(35, 370, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("income till " & sss(8) & " years of  age. Annual  income  starts from Rs." & sss(9) & " /-  per  annum", font10N, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("with yearly incremental growth taking care of the inflating costs of living. In addition", font10N, XBrushes.Black, New XRect(35, 410, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("it provides for a rick cover premium also during this period with a lump sum amount", font10N, XBrushes.Black, New XRect(35, 430, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("corresponding to the prevailing risk cover to be paid to the nominee.", font10N, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
        ' sss(10) holds the same value as sss(1), From age minus one.
        gfx.DrawString("No premiums are payable from your own funds after the age of " & sss(10) & ".", font10N, XBrushes.Black, New XRect(35, 470, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("This  policy  enables the assured to raise  a  loan also under the  Perfect Plan of this", font10N, XBrushes.Black, New XRect(35, 490, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("policy to meet any financial difficulty after payment of 3 yearly premiums.", font10N, XBrushes.Black, New XRect(190, 560, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Exemption  under sec 80.  cce of  income tax act is available up to  the premium", font10N, XBrushes.Black, New XRect(190, 580, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("amount of 100000 per annum.", font10N, XBrushes.Black, New XRect(190, 600, 0, 0), XStringFormats.TopLeft)

        ' The footnotes use 6.5-point bold at 10-point spacing. The continuation line is indented
        ' to x=42 so it lines up with the text after the bullet.
        gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font8B, XBrushes.Black, New XRect(35, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("independent life for yourself and your spouse on retirement.", font8B, XBrushes.Black, New XRect(42, 720, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font8B, XBrushes.Black, New XRect(35, 730, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font8B, XBrushes.Black, New XRect(35, 740, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font8B, XBrushes.Black, New XRect(35, 750, 0, 0), XStringFormats.TopLeft)


    End Sub




End Class
