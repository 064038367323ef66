' Builds the "Benefits Before the Retirement Period" pages of a PdfSharp document from the rows of
' DataGridView5, 45 rows per A4 page. The agency's name, religion, address, mobile number and
' email are read once through OleDb, using the agency code in sss(17). Every page then repeats the
' same header: shaded bands, agency block, logo, proposer fields taken from sss, and column
' headings. After the header comes that page's slice of grid rows. DataGridView5 and sss must be
' filled before the call, and each call appends pages to the document it is given.
Imports Config = Perfect_Agent_Plus.Module8.u
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf


Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    Private Sub NewPages3(ByVal document As PdfDocument)
        Dim i As Integer
        Dim cnAdoInfo1 As OleDbConnection
        cnAdoInfo1 = New OleDbConnection(Config.strConnAgent)
        Dim Z As DataSet : Z = New DataSet
        Dim Z1 As DataTable : Z1 = New DataTable
        Dim cmd7 As OleDbDataAdapter
        ' The address is built in SQL by joining four columns with commas using the & operator.
        ' The ? placeholder is positional, so the one value added below binds to it by order and
        ' not by its "@AgencyCode" name.
        cmd7 = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", cnAdoInfo1)
        ' A Nothing agency code is replaced so the parameter always has a value. A code with no
        ' matching row leaves Z1 empty, and the guard before the agency lines then skips them.
        cmd7.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(sss(17), String.Empty))
        ' Fill opens and closes the connection itself, so the connection is never opened
        ' explicitly.
        cmd7.Fill(Z, "AgencyMaster")

        Z1 = Z.Tables("AgencyMaster")

        Dim r As Integer
        Dim r1 As Integer = 45
        ' j is the page count, rounded up. For example, 100 rows gives j = 2 with remainder r =
        ' 10, so j becomes 3. 90 rows gives j = 2 with r = 0. With 0 rows j stays 0, the page loop
        ' never runs and no pages are added.
        Dim j As Integer = Math.DivRem(DataGridView5.Rows.Count, r1, r)
        If r > 0 Then
            j = j + 1
        Else
            j = j
        End If
        Dim nnn, mmm As Integer

        ' nnn and mmm are the inclusive grid-row indexes for the current page, starting at 0 to
        ' 44.
        nnn = 0
        mmm = r1 - 1
        Dim www = DataGridView5.Rows.Count
        For i = 1 To j
            If i = j Then
                ' The last page's end index is clamped to the final row. With 100 rows, page 3
                ' prints rows 90 to 99.
                mmm = DataGridView5.Rows.Count - 1
            End If
            Dim page As PdfPage = document.AddPage()

            page.Size = PageSize.A4
            Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
            Dim font7 As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            Dim italicfont7 As XFont = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            Dim italicfont As XFont = New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim bb11fontcust As XFont = New XFont("Verdana", 9, XFontStyleEx.Bold)
            Dim bb11font As XFont = New XFont("Verdana", 9, XFontStyleEx.Regular)
            ' nnn1 is the y position of the first data row, and every header element is placed at
            ' a fixed offset above it. Forty-five rows at 12 points each end near y = 760, inside
            ' the A4 height of about 842 points.
            Dim nnn1 As Integer = 220

            gfx.DrawString("Benefits Before the Retirement Period", italicfont, XBrushes.Black, New XRect(200, nnn1 - 55, 0, 0), XStringFormats.TopLeft)


            Dim pen11fill = New XPen(XColor.FromArgb(177, 226, 225))
            pen11fill.Width = 35

            Dim penb = New XPen(XColor.FromArgb(0, 0, 0))
            penb.Width = 1

            Dim pen22fill = New XPen(XColor.FromArgb(218, 230, 233))
            pen22fill.Width = 55

            Dim pen22fillrec = New XPen(XColor.FromArgb(177, 226, 225))
            pen22fillrec.Width = 60

            ' The wide pens draw lines that act as filled bands centred on their y position. Width
            ' 60 at y = 70 shades 40 to 100 behind the agency block and logo. Width 55 at y = 135
            ' shades the proposer fields. Width 35 at y = 200 shades the column headings.
            gfx.DrawLine(pen22fillrec, New XPoint(580, nnn1 - 150), New XPoint(15, nnn1 - 150))

            gfx.DrawLine(pen22fill, New XPoint(580, nnn1 - 85), New XPoint(15, nnn1 - 85))
            gfx.DrawLine(pen11fill, New XPoint(580, nnn1 - 20), New XPoint(15, nnn1 - 20))

            gfx.DrawLine(penb, New XPoint(580, nnn1 - 38), New XPoint(15, nnn1 - 38))
            gfx.DrawLine(penb, New XPoint(580, nnn1 - 2), New XPoint(15, nnn1 - 2))


            ' This short rule spans only x = 155 to 255, under "Risk Cover", splitting it from the
            ' Normal and Accident subheadings below.
            gfx.DrawLine(penb, New XPoint(255, nnn1 - 15), New XPoint(155, nnn1 - 15))

            gfx.DrawLine(penb, New XPoint(580, nnn1 - 113), New XPoint(15, nnn1 - 113))
            gfx.DrawLine(penb, New XPoint(580, nnn1 - 58), New XPoint(15, nnn1 - 58))
            ' An unknown agency code leaves the agency lines blank.
            If Z1.Rows.Count > 0 Then
            ' The agency fields are read by column position, which follows the order of the SELECT
            ' list: name, religion, address, mobile and email.
            gfx.DrawString(Z1.Rows(0)(0).ToString, bb11fontcust, XBrushes.Black, New XRect(90, 44, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Z1.Rows(0)(1).ToString, bb11fontcust, XBrushes.Black, New XRect(90, 54, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Z1.Rows(0)(2).ToString, bb11font, XBrushes.Black, New XRect(90, 64, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Z1.Rows(0)(3).ToString, bb11font, XBrushes.Black, New XRect(90, 74, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(Z1.Rows(0)(4).ToString, bb11font, XBrushes.Black, New XRect(90, 84, 0, 0), XStringFormats.TopLeft)
            End If

            gfx.DrawString("Proposer’s Name", bb11fontcust, XBrushes.Black, New XRect(90, 115, 0, 0), XStringFormats.TopLeft)
            ' The proposer values come from fixed sss slots: 11 is the name, 3 the age, 15 the
            ' yearly premium and 16 the tax rebate. Each is drawn beside its label.
            gfx.DrawString(sss(11), bb11font, XBrushes.Black, New XRect(200, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Proposer’s Age", bb11fontcust, XBrushes.Black, New XRect(370, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(3), bb11font, XBrushes.Black, New XRect(510, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Yearly Premium", bb11fontcust, XBrushes.Black, New XRect(90, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(15), bb11font, XBrushes.Black, New XRect(200, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Sec.80 CCE Tax Rebate", bb11fontcust, XBrushes.Black, New XRect(370, 135, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(sss(16), bb11font, XBrushes.Black, New XRect(510, 135, 0, 0), XStringFormats.TopLeft)

            gfx.DrawImage(ImageFind("Logo1"), 20, 44, 50, 50)

            gfx.DrawString("Risk Cover", italicfont7, XBrushes.Black, New XRect(190, nnn1 - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Yearly", italicfont7, XBrushes.Black, New XRect(310, nnn1 - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Tax", italicfont7, XBrushes.Black, New XRect(390, nnn1 - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Net", italicfont7, XBrushes.Black, New XRect(450, nnn1 - 25, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Loan", italicfont7, XBrushes.Black, New XRect(520, nnn1 - 25, 0, 0), XStringFormats.TopLeft)

            gfx.DrawString("Year", italicfont7, XBrushes.Black, New XRect(42, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Age", italicfont7, XBrushes.Black, New XRect(90, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Normal", italicfont7, XBrushes.Black, New XRect(160, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Accident", italicfont7, XBrushes.Black, New XRect(220, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", italicfont7, XBrushes.Black, New XRect(310, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Saved", italicfont7, XBrushes.Black, New XRect(390, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Premium", italicfont7, XBrushes.Black, New XRect(450, nnn1 - 15, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString("Available", italicfont7, XBrushes.Black, New XRect(520, nnn1 - 15, 0, 0), XStringFormats.TopLeft)


            Dim bbn As Integer
            For bbn = nnn To mmm
                ' Each grid row prints cells 0 to 6 and then cell 8. Cell 7 is skipped, so the
                ' Loan Available column takes cell 8.
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(0).Value, font7, XBrushes.Black, New XRect(42, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(1).Value, font7, XBrushes.Black, New XRect(90, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(2).Value, font7, XBrushes.Black, New XRect(160, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(3).Value, font7, XBrushes.Black, New XRect(220, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(4).Value, font7, XBrushes.Black, New XRect(310, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(5).Value, font7, XBrushes.Black, New XRect(390, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(6).Value, font7, XBrushes.Black, New XRect(450, nnn1, 0, 0), XStringFormats.TopLeft)
                gfx.DrawString(DataGridView5.Rows(bbn).Cells(8).Value, font7, XBrushes.Black, New XRect(520, nnn1, 0, 0), XStringFormats.TopLeft)

                ' The row pitch is 12 points, and the closing rules after the loop depend on it.
                nnn1 = nnn1 + 12
            Next
            ' The closing pair of rules under the last row is drawn only on the last page of a
            ' multi-page run, or on page 1 when there is a single page.
            If j > 1 Then
                If i = j Then
                    ' After the loop, nnn1 is one pitch past the last printed row. The two rules
                    ' therefore sit at that row's top (nnn1 - 12) and just under it (nnn1 - 2).
                    ' For example, ten rows on one page leave nnn1 = 340, and the rules are drawn
                    ' at 328 and 338.
                    gfx.DrawLine(penb, New XPoint(580, nnn1 - 12), New XPoint(15, nnn1 - 12))
                    gfx.DrawLine(penb, New XPoint(580, nnn1 - 2), New XPoint(15, nnn1 - 2))
                End If
            Else
                If i = 1 Then
                    gfx.DrawLine(penb, New XPoint(580, nnn1 - 12), New XPoint(15, nnn1 - 12))
                    gfx.DrawLine(penb, New XPoint(580, nnn1 - 2), New XPoint(15, nnn1 - 2))
                End If
            End If
            ' The row window slides forward by one page for the next pass, so page 2 covers rows
            ' 45 to 89.
            nnn = nnn + r1
            mmm = mmm + r1
            www = www - r1


        Next
    End Sub
End Class
