' Adds one A4 page to a PdfSharp document: a full-page background image with a retirement-plan
' proposal drawn over it. The agency's contact block is read from the AgencyMaster table via
' OleDb, keyed by sss(17). The proposal sentences are built from other entries of the form-level
' sss array, and the closing bullets are fixed text. The page, graphics object and fonts exist
' only inside NewPages2, so the caller supplies the document and the sss values must be filled
' before the call.
Imports System.Data.OleDb

Imports System.IO.File
Imports System.Net.Mail


Imports PdfSharp.Pdf
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts


Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds and draws a single page at the end of the given document, in order: query the agency,
    ''' draw the background, then draw the text over it.
    ''' </summary>
    Private Sub NewPages2(ByVal document As PdfDocument)
        Dim conn As New OleDbConnection(strConnAgent)
        Dim dsAgent As New DataSet
        Dim dtAgent As New DataTable
        ' The column order here sets the row indices drawn below: 0 name, 1 religion, 2 the joined
        ' address, 3 mobile, 4 email. Access SQL's & concatenation turns a Null part into an empty
        ' string, so a missing street gives two commas in a row.
        Dim daAgent As OleDbDataAdapter = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, " & _
                                                "AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conn)
        ' OleDb binds parameters by the position of each ?, so the name given here does not affect
        ' binding. If sss(17) is Nothing, an empty string is sent and usually matches no row.
        daAgent.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), String.Empty))
        ' Fill opens the closed connection and closes it again, so no explicit Open or Close is
        ' needed.
        daAgent.Fill(dsAgent, "AgencyMaster")
        dtAgent = dsAgent.Tables("AgencyMaster")

        Dim MyPage As PdfPage = document.AddPage
        Dim myfont, myfont1, myfontbig, myfont815, smallBoldFont As XFont
        Dim gfx As XGraphics

        ' Sets A4 (about 595 by 842 points) before the graphics object is created, so drawing uses
        ' the final page size.
        MyPage.Size = PageSize.A4
        gfx = XGraphics.FromPdfPage(MyPage)

        myfont = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        myfont1 = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        myfontbig = New XFont("Verdana", 10, XFontStyleEx.Bold)
        myfont815 = New XFont("Verdana", 9, XFontStyleEx.Bold)
        smallBoldFont = New XFont("Verdana", 9, XFontStyleEx.Regular)

        ' The background runs from y 50 to 768 at x 10 to 581. It must be drawn first, because
        ' every later string is painted on top of it.
        gfx.DrawImage(ImageFind("R4A"), 10, 50, 571, 718)

        ' An unknown agency code leaves the agency lines blank.
        If dtAgent.Rows.Count > 0 Then
        ' A zero-size XRect with TopLeft makes (140, 90) the text's top-left corner. Agency lines
        ' are stacked 10 points apart, from y 90 to 130.
        gfx.DrawString(dtAgent.Rows(0).Item(0).ToString, myfont815, XBrushes.Black, New XRect(140, 90, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dtAgent.Rows(0).Item(1).ToString, myfont815, XBrushes.Black, New XRect(140, 100, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dtAgent.Rows(0).Item(2).ToString, smallBoldFont, XBrushes.Black, New XRect(140, 110, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dtAgent.Rows(0).Item(3).ToString, smallBoldFont, XBrushes.Black, New XRect(140, 120, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(dtAgent.Rows(0).Item(4).ToString, smallBoldFont, XBrushes.Black, New XRect(140, 130, 0, 0), XStringFormats.TopLeft)
        End If

        gfx.DrawString("Perfect Plan Happy Retirement-II", myfont815, XBrushes.Teal, New XRect(240, 160, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("This Proposal Provides financial security to your family during your productive span", smallBoldFont, XBrushes.Black, New XRect(190, 200, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("and a peaceful self dependent  retired lifestyle for self and  your spouse when  you ", smallBoldFont, XBrushes.Black, New XRect(190, 220, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("decide  to retire.", smallBoldFont, XBrushes.Black, New XRect(190, 240, 0, 0), XStringFormats.TopLeft)
        ' The proposal paragraph steps down 20 points per line. Each line is a fixed string, so
        ' longer inserted values make that line wider and do not wrap.
        gfx.DrawString("The proposal envisages premium payment of Rs " & sss(0) & ". /- p.a.  from your own", smallBoldFont, XBrushes.Black, New XRect(190, 260, 0, 0), XStringFormats.TopLeft)
        ' sss(1) appears here as the last premium age and again on the next-but-one line as the
        ' age at which the cover is reached. One value feeds both lines.
        gfx.DrawString("funds till the age of " & sss(1) & " years. witch would provide  the assured a high risk cover of", smallBoldFont, XBrushes.Black, New XRect(190, 280, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Rs. " & sss(2) & " / - starting from  the age of " & sss(3) & " and finally growing to a hefty amount ", smallBoldFont, XBrushes.Black, New XRect(190, 300, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("of Rs. " & sss(4) & " as the age of " & sss(1) & ".", smallBoldFont, XBrushes.Black, New XRect(190, 320, 0, 0), XStringFormats.TopLeft)
        ' This block moves left to x 35 and shows sss(6) through sss(10). Its lines continue the
        ' 20-point step from y 370 to 490.
        gfx.DrawString("when you attain " & sss(7) & " years of age in the year " & sss(6) & " you start receiving tax free annual", smallBoldFont, XBrushes.Black, New XRect(35, 370, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("income till " & sss(8) & " years of  age. Annual  income  starts from Rs." & sss(9) & " /-  per  annum", smallBoldFont, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("with yearly incremental growth taking care of the inflating costs of living. In addition", smallBoldFont, XBrushes.Black, New XRect(35, 410, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("it provides for a risk cover premium also during this period with a lump sum amount", smallBoldFont, XBrushes.Black, New XRect(35, 430, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("corresponding to the prevailing risk cover to be paid to the nominee.", smallBoldFont, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("No premiums are payable from your own funds after the age of " & sss(10) & ".", smallBoldFont, XBrushes.Black, New XRect(35, 470, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("This  policy  enables the assured to raise  a  loan also under the  Perfect Plan of this", smallBoldFont, XBrushes.Black, New XRect(35, 490, 0, 0), XStringFormats.TopLeft)
        ' The text starts again at x 190 and y 560, leaving a 70-point gap below the last
        ' left-column line.
        gfx.DrawString("policy to meet any financial difficulty after payment of 3 yearly premiums.", smallBoldFont, XBrushes.Black, New XRect(190, 560, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Exemption  under sec 80.  cce of  income tax act is available up to  the premium", smallBoldFont, XBrushes.Black, New XRect(190, 580, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("amount of 100000 per annum.", smallBoldFont, XBrushes.Black, New XRect(190, 600, 0, 0), XStringFormats.TopLeft)

        ' The footer bullets use the 6.5-point bold font, 10 points apart from y 710 to 750.
        ' Continuation lines are indented to x 42 so they line up after the bullet.
        gfx.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", myfont1, XBrushes.Black, New XRect(35, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("independent life for yourself and your spouse on retirement.", myfont1, XBrushes.Black, New XRect(42, 720, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• Loan calculation is done on the basis of present surrender value rates.", myfont1, XBrushes.Black, New XRect(35, 730, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", myfont1, XBrushes.Black, New XRect(35, 740, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", myfont1, XBrushes.Black, New XRect(35, 750, 0, 0), XStringFormats.TopLeft)

    End Sub


End Class
