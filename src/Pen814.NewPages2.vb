' Builds one A4 page of a retirement-plan proposal PDF. It fills a template image with data from
' two sources. An OleDb query supplies the agency's details, looked up by the code in sss(17).
' Positional values in sss supply the plan figures inside fixed sentences. Everything is drawn
' through a single XGraphics in a fixed order: background first, then agency block, body text and
' footnotes.
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends exactly one page to document on each call. Indexes 0–4, 6–10 and 17 of sss must
    ''' exist before this runs; index 5 is not read here.
    ''' </summary>
    Private Sub NewPages2(ByVal document As PdfDocument)

        ' The connection is never opened explicitly, because DataAdapter.Fill opens a closed
        ' connection and closes it again afterwards.
        Dim cn As New OleDb.OleDbConnection(Module8.u.strConnAgent)
        Dim mydataset As New DataSet
        Dim dt As New DataTable
        Dim da As OleDb.OleDbDataAdapter
        ' The Access-style & operator joins four address columns with commas into one Address
        ' column, so parts A, B, C, D come back as "A,B,C,D". OleDb binds ? placeholders by
        ' position, so only the order of added parameters matters, not their names.
        da = New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cn)
        da.SelectCommand.Parameters.AddWithValue("@AgencyCode", sss(17))
        ' Fill stores the rows under the table name "AgencyMaster". The next line reads them back
        ' by that same name, replacing the empty DataTable created above.
        da.Fill(mydataset, "AgencyMaster")
        dt = mydataset.Tables("AgencyMaster")

        Dim page As PdfPage
        ' AddPage appends at the end, so the page order in the output follows the order of these
        ' calls.
        page = document.AddPage()
        page.Size = PdfSharp.PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)

        Dim font2, font2b, font3, font4, font5 As XFont

        font2 = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        font2b = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        font3 = New XFont("Verdana", 10, XFontStyleEx.Bold)
        font4 = New XFont("Verdana", 9, XFontStyleEx.Bold)
        font5 = New XFont("Verdana", 9, XFontStyleEx.Regular)


        ' The image covers 571×718 points starting at (10,50). It is drawn before any text because
        ' later drawing paints over earlier drawing.
        gfx.DrawImage(ImageFind("R4A"), 10, 50, 571, 718)
        ' Left blank if no agency row matches the code. Item indices follow the select list:
        ' name, religion, address, mobile, email.
        If dt.Rows.Count > 0 Then
        ' A zero-size XRect with TopLeft formatting turns the rectangle's corner into the text's
        ' anchor point. Each agency line therefore starts at x=140, 10 points below the previous
        ' one.
        gfx.DrawString(dt.Rows(0).Item(0).ToString, font4, XBrushes.Black, New XRect(140, 90, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(1).ToString, font4, XBrushes.Black, New XRect(140, 100, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(2).ToString, font5, XBrushes.Black, New XRect(140, 110, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(3).ToString, font5, XBrushes.Black, New XRect(140, 120, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dt.Rows(0).Item(4).ToString, font5, XBrushes.Black, New XRect(140, 130, 0, 0), XStringFormats.TopLeft)
        End If

        ' Body lines are spaced 20 points apart. Text sits at x=190 down to y=320, moves to x=35
        ' from y=370 to 490, then returns to x=190 at y=560.
        gfx.DrawString("Perfect Plan Happy Retirement-I", font4, XBrushes.Teal, New XRect(240, 160, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("This Proposal Provides financial security to your family during your productive span", font5, XBrushes.Black, New XRect(190, 200, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("and a peaceful self dependent  retired lifestyle for self and  your spouse when  you ", font5, XBrushes.Black, New XRect(190, 220, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("decide  to retire.", font5, XBrushes.Black, New XRect(190, 240, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("The proposal envisages premium payment of Rs " + sss(0) + ". /- p.a.  from your own", font5, XBrushes.Black, New XRect(190, 260, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("funds till the age of " + sss(1) + " years. witch would provide  the assured a high risk cover of", font5, XBrushes.Black, New XRect(190, 280, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Rs. " + sss(2) + " / - starting from  the age of " + sss(3) + " and finally growing to a hefty amount ", font5, XBrushes.Black, New XRect(190, 300, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("of Rs. " + sss(4) + " as the age of " + sss(1) + ".", font5, XBrushes.Black, New XRect(190, 320, 0, 0), XStringFormats.TopLeft)
        ' The age comes from sss(7) and the year from sss(6), so the sentence order differs from
        ' the index order.
        gfx.DrawString("when you attain " + sss(7) + " years of age in the year " + sss(6) + " you start receiving tax free annual", font5, XBrushes.Black, New XRect(35, 370, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("income till " + sss(8) + " years of  age. Annual  income  starts from Rs." + sss(9) + " /-  per  annum", font5, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("with yearly incremental growth taking care of the inflating costs of living. In addition", font5, XBrushes.Black, New XRect(35, 410, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("it provides for a risk cover premium also during this period with a lump sum amount", font5, XBrushes.Black, New XRect(35, 430, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("corresponding to the prevailing risk cover to be paid to the nominee.", font5, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("No premiums are payable from your own funds after the age of " + sss(10) + ".", font5, XBrushes.Black, New XRect(35, 470, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("This  policy  enables the assured to raise  a  loan also under the  Perfect Plan of this", font5, XBrushes.Black, New XRect(35, 490, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("policy to meet any financial difficulty after payment of 3 yearly premiums.", font5, XBrushes.Black, New XRect(190, 560, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Exemption  under sec 80.  cce of  income tax act is available up to  the premium", font5, XBrushes.Black, New XRect(190, 580, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("amount of 100000 per annum.", font5, XBrushes.Black, New XRect(190, 600, 0, 0), XStringFormats.TopLeft)

        ' Footnotes use 6.5-point bold at 10-point spacing. The continuation line below starts at
        ' x=42 so it sits past the bullet.
        gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font2b, XBrushes.Black, New XRect(35, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("independent life for yourself and your spouse on retirement.", font2b, XBrushes.Black, New XRect(42, 720, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font2b, XBrushes.Black, New XRect(35, 730, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font2b, XBrushes.Black, New XRect(35, 740, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font2b, XBrushes.Black, New XRect(35, 750, 0, 0), XStringFormats.TopLeft)

    End Sub

End Class
