' Adds one A4 page to the PDF document passed in and fills it with a retirement-plan proposal. A
' background picture is drawn first, then the agency header from GetAgency for the code in
' GDComboAgencyCode, then fixed proposal sentences with figures spliced in from the sss array, and
' last a block of small bold footnotes. Each string is placed at a fixed point, so nothing wraps
' and nothing moves when a value is longer or shorter than usual.
Imports Perfect_Agent_Plus.Common
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Management
Imports System.Data.SQLite
Imports System.Math

Imports System.Drawing.Drawing2D

Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Microsoft.SqlServer
Imports PdfSharp.Fonts

Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    Private Sub NewPages2(ByVal document As PdfSharp.Pdf.PdfDocument)

        Dim conn1 As New OleDb.OleDbConnection(strConnAgent)
        Dim ar() As String

        ' GetAgency must return at least seven entries, because indexes 0 to 6 are read below. A
        ' shorter array throws IndexOutOfRangeException.
        ar = GetAgency(GDComboAgencyCode.Text)

        ' Mid reads the first six characters, and a shorter string simply fails the match. On a
        ' match, the leading "0 " is removed, so "0 Mob. 12345" is printed as "Mob. 12345".
        If Mid(ar(5), 1, 6) = "0 Mob." Then ar(5) = ar(5).Remove(0, 2)

        Dim page1 As PdfPage = document.AddPage()
        page1.Size = PageSize.A4

        ' Every later draw call targets this XGraphics, and each call paints over what was drawn
        ' before it.
        Dim gfx1 As XGraphics = XGraphics.FromPdfPage(page1)

        Dim font1 As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        Dim font9 As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        Dim font2 As New XFont("Verdana", 10, XFontStyleEx.Bold)
        Dim font5 As New XFont("Verdana", 9, XFontStyleEx.Bold)
        Dim font3 As New XFont("Verdana", 9, XFontStyleEx.Regular)


        ' The image is drawn before any text so the text lands on top of it. It is 571 by 718
        ' points at offset (10, 50), so on an A4 page of about 595 by 842 points it leaves roughly
        ' 14 points on the right and 74 points at the bottom.
        gfx1.DrawImage(ImageFind("R2A"), 10, 50, 571, 718)


        ' A zero-size XRect with TopLeft makes the point (x, y) the top-left corner of the text.
        ' The text is never clipped or wrapped, so long agency values run on to the right.
        gfx1.DrawString(ar(0), font5, XBrushes.Black, New XRect(140, 90, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(ar(1), font5, XBrushes.Black, New XRect(140, 100, 0, 0), XStringFormats.TopLeft)
        ' Entries 2, 3 and 4 are joined with single spaces onto one line. Header lines step down
        ' 10 points each, from y = 90 to y = 130.
        gfx1.DrawString(ar(2) & " " & ar(3) & " " & ar(4), font3, XBrushes.Black, New XRect(140, 110, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(ar(5), font3, XBrushes.Black, New XRect(140, 120, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString(ar(6), font3, XBrushes.Black, New XRect(140, 130, 0, 0), XStringFormats.TopLeft)


        gfx1.DrawString("Perfect Plan Happy Retirement-III", font5, XBrushes.Teal, New XRect(240, 160, 0, 0), XStringFormats.TopLeft)

        gfx1.DrawString("This Proposal Provides financial security to your family during your productive span", font3, XBrushes.Black, New XRect(190, 200, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("and a peaceful self dependent  retired lifestyle for self and  your spouse when  you ", font3, XBrushes.Black, New XRect(190, 220, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("decide  to retire.", font3, XBrushes.Black, New XRect(190, 240, 0, 0), XStringFormats.TopLeft)
        ' The body lines step down 20 points each. They start at x = 190 here, move to x = 35 from
        ' y = 370 to 490, and return to x = 190 at y = 560.
        gfx1.DrawString("The proposal envisages premium payment of Rs " & sss(0) & ". /- p.a.  from your own", font3, XBrushes.Black, New XRect(190, 260, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("funds till the age of " & sss(1) & " years. witch would provide  the assured a high risk cover of", font3, XBrushes.Black, New XRect(190, 280, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Rs. " & sss(2) & " / - starting from  the age of " & sss(3) & " and finally growing to a hefty amount ", font3, XBrushes.Black, New XRect(190, 300, 0, 0), XStringFormats.TopLeft)
        ' sss(1) also appears on the line at y = 280, so one value feeds both age mentions. Index
        ' 5 of sss is never used on this page.
        gfx1.DrawString("of Rs. " & sss(4) & " as the age of " & sss(1) & ".", font3, XBrushes.Black, New XRect(190, 320, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("when you attain " & sss(7) & " years of age in the year " & sss(6) & " you start receiving tax free annual", font3, XBrushes.Black, New XRect(35, 370, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("income till " & sss(8) & " years of  age. Annual  income  starts from Rs." & sss(9) & " /-  per  annum", font3, XBrushes.Black, New XRect(35, 390, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("with yearly incremental growth taking care of the inflating costs of living. In addition", font3, XBrushes.Black, New XRect(35, 410, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("it provides for a risk cover premium also during this period with a lump sum amount", font3, XBrushes.Black, New XRect(35, 430, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("corresponding to the prevailing risk cover to be paid to the nominee.", font3, XBrushes.Black, New XRect(35, 450, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("No premiums are payable from your own funds after the age of " & sss(10) & ".", font3, XBrushes.Black, New XRect(35, 470, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("This  policy  enables the assured to raise  a  loan also under the  Perfect Plan of this", font3, XBrushes.Black, New XRect(35, 490, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("policy to meet any financial difficulty after payment of 3 yearly premiums.", font3, XBrushes.Black, New XRect(190, 560, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("Exemption  under sec 80.  cce of  income tax act is available up to  the premium", font3, XBrushes.Black, New XRect(190, 580, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("amount of 100000 per annum.", font3, XBrushes.Black, New XRect(190, 600, 0, 0), XStringFormats.TopLeft)

        gfx1.DrawString("• Perfect Plan Happy Retirement is a combination of LIC plans specially researched to meet the objective of securing a financially", font9, XBrushes.Black, New XRect(35, 710, 0, 0), XStringFormats.TopLeft)
        ' The continuation line starts at x = 42 instead of 35, so it lines up with the text that
        ' follows the bullet above it.
        gfx1.DrawString("independent life for yourself and your spouse on retirement.", font9, XBrushes.Black, New XRect(42, 720, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("• Loan calculation is done on the basis of present surrender value rates.", font9, XBrushes.Black, New XRect(35, 730, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("• The benefits shown in this presentation have been calculated on the basis of interim bonuses declared by LIC for the year", font9, XBrushes.Black, New XRect(35, 740, 0, 0), XStringFormats.TopLeft)
        gfx1.DrawString("• Above Figures are based on certain assumptions which are liable to be changed according to the rules of LIC", font9, XBrushes.Black, New XRect(35, 750, 0, 0), XStringFormats.TopLeft)


    End Sub

End Class
