' Builds a multi-page "Premium Calendar" PDF into the document passed to NewPages1. It first reads
' one agency's name, address and contact details from AgencyMaster over OleDb, keyed by the code
' in ComboAgencyCode. It then splits the rows of D3 into pages of 30. Each page draws the same
' background image, agency block, TotalFamily figures, striped table and footer legend, then fills
' in its slice of rows. The loop counters strt and ending carry the row window from one page to
' the next.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class PolicyCalender
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds pages to document and adds nothing when D3 has no rows, because TotalPages is then 0.
    ''' DTAGNT must hold at least one row, since every page reads DTAGNT.Rows(0) without a check.
    ''' The data adapter opens and closes ConAgent itself during Fill.
    ''' </summary>
    Private Sub NewPages1(document As PdfSharp.Pdf.PdfDocument)
        Dim ConAgent As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim DAPT As OleDbDataAdapter

        Dim DSAGNT As DataSet = New DataSet()
        Dim DTAGNT As DataTable = New DataTable

        ' Access-style & joins the four address parts into one Address column, separated by
        ' commas. OleDb parameters are positional, so the single ? is bound by order and not by
        ' the name given below.
        DAPT = New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", ConAgent)
        DAPT.SelectCommand.Parameters.AddWithValue("?", ComboAgencyCode.Text)
        DAPT.Fill(DSAGNT, "AgencyMaster")
        DTAGNT = DSAGNT.Tables("AgencyMaster")

        Dim fontSr As XFont
        Dim font As XFont
        Dim fontHead As XFont
        Dim PerPageRecord As Integer = 30
        Dim Extrapage As Integer
        ' DivRem gives full pages and leaves the leftover row count in Extrapage. For example, 65
        ' rows give 2 full pages with 5 left over, so 3 pages in all. 60 rows give 2 pages with no
        ' remainder and no extra page.
        Dim TotalPages As Integer = Math.DivRem(D3.Rows.Count, PerPageRecord, Extrapage)
        If Extrapage > 0 Then
            TotalPages += 1
        End If
        ' strt and ending form an inclusive row window: 0 to 29 on page 1, 30 to 59 on page 2, and
        ' so on.
        Dim strt As Integer = 0
        Dim ending As Integer = PerPageRecord - 1
        Dim tsry As Integer = D3.Rows.Count
        For pg = 1 To TotalPages
            ' On the last page the window is cut to the real row count. With 65 rows the third
            ' page runs 60 to 64. When the count is an exact multiple of 30, ending already equals
            ' Count - 1 here.
            If pg = TotalPages Then
                ending = D3.Rows.Count - 1
            End If
            Dim Reciept As PdfSharp.Pdf.PdfPage
            Reciept = document.AddPage
            Reciept.Size = PageSize.A4
            Dim XGR As XGraphics = XGraphics.FromPdfPage(Reciept)
            fontSr = New XFont("Verdana", 6.5, XFontStyleEx.Regular)
            font = New XFont("Verdana", 6.5, XFontStyleEx.Bold)
            fontHead = New XFont("Verdana", 6, XFontStyleEx.Bold)
            Dim fontHeader As XFont = New XFont("Verdana", 10, XFontStyleEx.Bold)
            Dim fontSmall As XFont = New XFont("Verdana", 9, XFontStyleEx.Bold) 'Small Heading 
            Dim fontREG As XFont = New XFont("Verdana", 9, XFontStyleEx.Regular)
            ' Y position of the current data row. It is declared inside the page loop, so it
            ' restarts at 380 on every page. Thirty rows at 12 points each put the last row at
            ' 728, inside the stripes that end at 764.
            Dim startradius As Integer = 380
            Dim coloryellow As XPen
            coloryellow = New XPen(XColor.FromArgb(177, 226, 225))
            coloryellow.Width = 35
            Dim coloryellow1 As XPen
            coloryellow1 = New XPen(XColor.FromArgb(0, 0, 0))
            coloryellow1.Width = 1
            Dim colorAqua As XPen
            colorAqua = New XPen(XColor.FromArgb(218, 230, 233))
            colorAqua.Width = 55
            Dim colorBlue As XPen
            colorBlue = New XPen(XColor.FromArgb(177, 226, 225))
            colorBlue.Width = 60
            Dim Cola As XPen
            Cola = New XPen(XColor.FromArgb(215, 210, 210))
            Cola.Width = 17
            Dim ColA1 As XPen
            ColA1 = New XPen(XColor.FromArgb(255, 255, 255))
            ColA1.Width = 17
            Dim colorWhite As XPen
            colorWhite = New XPen(XColor.FromArgb(255, 255, 255))
            colorWhite.Width = 400
            Dim colorLine As XPen
            colorLine = New XPen(XColor.FromArgb(0, 0, 0))
            colorLine.Width = 0.5
            ' The background image is drawn first so all later text and stripes paint over it.
            XGR.DrawImage(ImageFind("PS"), 10, 50, 571, 718)
            ' Column indexes follow the SELECT order: 0 name, 1 religion, 2 joined address, 3
            ' mobile, 4 email. Only the first matching agency row is used.
            XGR.DrawString(DTAGNT.Rows(0).Item(0).ToString, fontSmall, XBrushes.Black, New XRect(140, 95, 0, 0), XStringFormats.TopLeft) 'Company Name 
            XGR.DrawString(DTAGNT.Rows(0).Item(1).ToString, fontSmall, XBrushes.Black, New XRect(140, 105, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(DTAGNT.Rows(0).Item(2).ToString, fontREG, XBrushes.Black, New XRect(140, 115, 0, 0), XStringFormats.TopLeft) 'Address    
            XGR.DrawString(DTAGNT.Rows(0).Item(3).ToString, fontREG, XBrushes.Black, New XRect(140, 125, 0, 0), XStringFormats.TopLeft) 'Mobile 
            XGR.DrawString(DTAGNT.Rows(0).Item(4).ToString, fontREG, XBrushes.Black, New XRect(140, 135, 0, 0), XStringFormats.TopLeft)
            ' The white copy sits one point up and left of the black copy drawn next, which gives
            ' the title an offset shadow.
            XGR.DrawString("Premium Calendar", fontHeader, XBrushes.White, New XRect(214, 159, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Premium Calendar", fontHeader, XBrushes.Black, New XRect(215, 160, 0, 0), XStringFormats.TopLeft)

            ' A 400-point-wide white line centred on y=563 blanks the band from y=363 to 763,
            ' clearing the image behind the table area.
            XGR.DrawLine(colorWhite, New XPoint(577, 563), New XPoint(15, 563))

            ' Seven TotalFamily values are stacked 16 points apart in one column at x=250. There
            ' is a larger 21-point step before the fifth value.
            XGR.DrawString(TotalFamily(1, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 217, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(TotalFamily(2, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 233, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(TotalFamily(3, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 249, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(TotalFamily(4, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 265, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(TotalFamily(5, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 286, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(TotalFamily(6, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 302, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString(TotalFamily(7, DR1).Value, fontREG, XBrushes.Black, New XRect(250, 318, 0, 0), XStringFormats.TopLeft)

            ' Each column is a thick vertical line centred on its x, with the pen width equal to
            ' the column width, alternating grey (Cola) and white (ColA1). For example, 23±7
            ' covers 16 to 30, 51±20.5 covers 30.5 to 71.5 and 109±37.5 covers 71.5 to 146.5, so
            ' neighbouring stripes meet edge to edge.
            Cola.Width = 14
            XGR.DrawLine(Cola, New XPoint(23, 363), New XPoint(23, 764))

            ColA1.Width = 41
            XGR.DrawLine(ColA1, New XPoint(51, 363), New XPoint(51, 764))

            Cola.Width = 75
            XGR.DrawLine(Cola, New XPoint(109, 363), New XPoint(109, 764))

            ColA1.Width = 39
            XGR.DrawLine(ColA1, New XPoint(167, 363), New XPoint(167, 764))
            Cola.Width = 41
            XGR.DrawLine(Cola, New XPoint(208, 363), New XPoint(208, 764))

            ColA1.Width = 41
            XGR.DrawLine(ColA1, New XPoint(250, 363), New XPoint(250, 764))

            Cola.Width = 35
            XGR.DrawLine(Cola, New XPoint(289, 363), New XPoint(289, 764))

            ColA1.Width = 21
            XGR.DrawLine(ColA1, New XPoint(318, 363), New XPoint(318, 764))
            Cola.Width = 31
            XGR.DrawLine(Cola, New XPoint(345, 363), New XPoint(345, 764))

            ' From here the twelve month columns are 17 points wide on 18-point centres, from
            ' x=370 to 568.
            ColA1.Width = 17
            XGR.DrawLine(ColA1, New XPoint(370, 363), New XPoint(370, 764))
            Cola.Width = 17
            XGR.DrawLine(Cola, New XPoint(388, 363), New XPoint(388, 764))

            ColA1.Width = 17
            XGR.DrawLine(ColA1, New XPoint(406, 363), New XPoint(406, 764))
            Cola.Width = 17
            XGR.DrawLine(Cola, New XPoint(424, 363), New XPoint(424, 764))
            ColA1.Width = 17
            XGR.DrawLine(ColA1, New XPoint(442, 363), New XPoint(442, 764))
            Cola.Width = 17
            XGR.DrawLine(Cola, New XPoint(460, 363), New XPoint(460, 764))
            ColA1.Width = 17
            XGR.DrawLine(ColA1, New XPoint(478, 363), New XPoint(478, 764))
            Cola.Width = 17
            XGR.DrawLine(Cola, New XPoint(496, 363), New XPoint(496, 764))
            ColA1.Width = 17
            XGR.DrawLine(ColA1, New XPoint(514, 363), New XPoint(514, 764))
            Cola.Width = 17
            XGR.DrawLine(Cola, New XPoint(532, 363), New XPoint(532, 764))

            ColA1.Width = 17
            XGR.DrawLine(ColA1, New XPoint(550, 363), New XPoint(550, 764))

            Cola.Width = 17
            XGR.DrawLine(Cola, New XPoint(568, 363), New XPoint(568, 764))

            ' Headers sit at startradius - 15 = 365, between the rules drawn at y=363 and y=375.
            ' Their x positions match the data columns below.
            XGR.DrawString("Sr.", fontHead, XBrushes.Black, New XRect(18, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Policy No.", fontHead, XBrushes.Black, New XRect(31, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Policy Holder Name", fontHead, XBrushes.Black, New XRect(73, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Plan", fontHead, XBrushes.Black, New XRect(150, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("D.O.C.", fontHead, XBrushes.Black, New XRect(190, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("F.U.P.", fontHead, XBrushes.Black, New XRect(233, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Sum Ass.", fontHead, XBrushes.Black, New XRect(274, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Mode", fontHead, XBrushes.Black, New XRect(309, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("Premium", fontHead, XBrushes.Black, New XRect(330, startradius - 15, 0, 0), XStringFormats.TopLeft)


            ' The pens keep the 17-point width set last above, so these month stripes repeat the
            ' same geometry.
            XGR.DrawLine(ColA1, New XPoint(370, 363), New XPoint(370, 764))
            XGR.DrawLine(Cola, New XPoint(388, 363), New XPoint(388, 764))

            XGR.DrawLine(ColA1, New XPoint(406, 363), New XPoint(406, 764))
            XGR.DrawLine(Cola, New XPoint(424, 363), New XPoint(424, 764))
            XGR.DrawLine(ColA1, New XPoint(442, 363), New XPoint(442, 764))
            XGR.DrawLine(Cola, New XPoint(460, 363), New XPoint(460, 764))
            XGR.DrawLine(ColA1, New XPoint(478, 363), New XPoint(478, 764))
            XGR.DrawLine(Cola, New XPoint(496, 363), New XPoint(496, 764))
            XGR.DrawLine(ColA1, New XPoint(514, 363), New XPoint(514, 764))
            XGR.DrawLine(Cola, New XPoint(532, 363), New XPoint(532, 764))
            XGR.DrawLine(ColA1, New XPoint(550, 363), New XPoint(550, 764))
            XGR.DrawLine(Cola, New XPoint(568, 363), New XPoint(568, 764))

            ' Each month label starts 7 points left of its stripe centre, for example 370 - 7 =
            ' 363, and the labels step by the same 18 points as the stripes.
            XGR.DrawString("JAN", fontHead, XBrushes.Black, New XRect(363, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("FEB", fontHead, XBrushes.Black, New XRect(381, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("MAR", fontHead, XBrushes.Black, New XRect(399, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("APR", fontHead, XBrushes.Black, New XRect(417, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("MAY", fontHead, XBrushes.Black, New XRect(435, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("JUN", fontHead, XBrushes.Black, New XRect(453, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("JUL", fontHead, XBrushes.Black, New XRect(471, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("AUG", fontHead, XBrushes.Black, New XRect(489, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("SEP", fontHead, XBrushes.Black, New XRect(507, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("OCT", fontHead, XBrushes.Black, New XRect(525, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("NOV", fontHead, XBrushes.Black, New XRect(543, startradius - 15, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("DEC", fontHead, XBrushes.Black, New XRect(561, startradius - 15, 0, 0), XStringFormats.TopLeft)

            ' Thin rules at y=363 and y=375 bracket the header row across the full table width.
            XGR.DrawLine(colorLine, New XPoint(577, 363), New XPoint(15, 363))
            XGR.DrawLine(colorLine, New XPoint(577, 375), New XPoint(15, 375))

            ' The serial number is z + 1, not the position on the page, so numbering continues
            ' across pages: page 2 starts at 31.
            For z As Integer = strt To ending
                ' The integer is passed where DrawString takes text and relies on VB implicit
                ' conversion. Later cell values are passed the same way.
                XGR.DrawString((z + 1), fontSr, XBrushes.Black, New XRect(18, startradius, 0, 0), XStringFormats.TopLeft) ''Sr. No
                XGR.DrawString(D3.Rows(z).Cells(0).Value, fontSr, XBrushes.Black, New XRect(31, startradius, 0, 0), XStringFormats.TopLeft) ''Policy No
                ' Only the first 15 characters of the holder name are kept, so it stays inside the
                ' column that ends near x=146.
                XGR.DrawString(Mid(D3.Rows(z).Cells(1).Value, 1, 15), fontSr, XBrushes.Black, New XRect(73, startradius, 0, 0), XStringFormats.TopLeft) ''Policy Holder's Name
                XGR.DrawString(D3.Rows(z).Cells(2).Value, fontSr, XBrushes.Black, New XRect(150, startradius, 0, 0), XStringFormats.TopLeft) ''Plan
                XGR.DrawString(D3.Rows(z).Cells(3).Value, fontSr, XBrushes.Black, New XRect(190, startradius, 0, 0), XStringFormats.TopLeft) ''DOC
                XGR.DrawString(D3.Rows(z).Cells(4).Value, fontSr, XBrushes.Black, New XRect(233, startradius, 0, 0), XStringFormats.TopLeft) ''FUP
                XGR.DrawString(D3.Rows(z).Cells(5).Value, fontSr, XBrushes.Black, New XRect(274, startradius, 0, 0), XStringFormats.TopLeft) ''Sum Assurcai
                Dim ModeOfPay As String = ""
                ' Only the first character of cell 6 picks the mode abbreviation. Any letter other
                ' than Y, H, Q, M or S leaves the Mode column blank. The abbreviations match the
                ' legend printed at the bottom of the page.
                Dim LoadingSM As String = Mid(D3.Rows(z).Cells(6).Value, 1, 1)
                If LoadingSM = "Y" Then ModeOfPay = "Yly"
                If LoadingSM = "H" Then ModeOfPay = "Hly"
                If LoadingSM = "Q" Then ModeOfPay = "Qly"
                If LoadingSM = "M" Then ModeOfPay = "Mly"
                If LoadingSM = "S" Then ModeOfPay = "Sgl"

                XGR.DrawString(ModeOfPay, fontSr, XBrushes.Black, New XRect(309, startradius, 0, 0), XStringFormats.TopLeft) ''Mode of Payment
                XGR.DrawString(D3.Rows(z).Cells(7).Value, fontSr, XBrushes.Black, New XRect(330, startradius, 0, 0), XStringFormats.TopLeft) ''Premium
                'For Latest Yearly Plotting 
                Dim JAN, FEB, MAR, APR, MAY, JUN, JUL, AUG, SEP, OCT, NOV, DEC As String
                ' Cells 9 to 20 map to January through December in order; cell 8 is not read. Any
                ' value other than "0" marks that month with YES, and "0" leaves it blank.
                If Not D3.Rows(z).Cells(9).Value = "0" Then
                    JAN = "YES"
                Else
                    JAN = ""
                End If
                If Not D3.Rows(z).Cells(10).Value = "0" Then
                    FEB = "YES"
                Else
                    FEB = ""
                End If
                If Not D3.Rows(z).Cells(11).Value = "0" Then
                    MAR = "YES"
                Else
                    MAR = ""
                End If
                If Not D3.Rows(z).Cells(12).Value = "0" Then
                    APR = "YES"
                Else
                    APR = ""
                End If
                If Not D3.Rows(z).Cells(13).Value = "0" Then
                    MAY = "YES"
                Else
                    MAY = ""
                End If
                If Not D3.Rows(z).Cells(14).Value = "0" Then
                    JUN = "YES"
                Else
                    JUN = ""
                End If
                If Not D3.Rows(z).Cells(15).Value = "0" Then
                    JUL = "YES"
                Else
                    JUL = ""
                End If
                If Not D3.Rows(z).Cells(16).Value = "0" Then
                    AUG = "YES"
                Else
                    AUG = ""
                End If
                If Not D3.Rows(z).Cells(17).Value = "0" Then
                    SEP = "YES"
                Else
                    SEP = ""
                End If
                If Not D3.Rows(z).Cells(18).Value = "0" Then
                    OCT = "YES"
                Else
                    OCT = ""
                End If
                If Not D3.Rows(z).Cells(19).Value = "0" Then
                    NOV = "YES"
                Else
                    NOV = ""
                End If
                If Not D3.Rows(z).Cells(20).Value = "0" Then
                    DEC = "YES"
                Else
                    DEC = ""
                End If


                ' These x positions equal the month header positions, so each YES lands under its
                ' own month label.
                XGR.DrawString(JAN, fontSr, XBrushes.Black, New XRect(363, startradius, 0, 0), XStringFormats.TopLeft) ''JAN
                XGR.DrawString(FEB, fontSr, XBrushes.Black, New XRect(381, startradius, 0, 0), XStringFormats.TopLeft) ''FEB
                XGR.DrawString(MAR, fontSr, XBrushes.Black, New XRect(399, startradius, 0, 0), XStringFormats.TopLeft) ''MAR
                XGR.DrawString(APR, fontSr, XBrushes.Black, New XRect(417, startradius, 0, 0), XStringFormats.TopLeft) ''APR
                XGR.DrawString(MAY, fontSr, XBrushes.Black, New XRect(435, startradius, 0, 0), XStringFormats.TopLeft) ''MAY
                XGR.DrawString(JUN, fontSr, XBrushes.Black, New XRect(453, startradius, 0, 0), XStringFormats.TopLeft) ''JUN
                XGR.DrawString(JUL, fontSr, XBrushes.Black, New XRect(471, startradius, 0, 0), XStringFormats.TopLeft) ''JUL
                XGR.DrawString(AUG, fontSr, XBrushes.Black, New XRect(489, startradius, 0, 0), XStringFormats.TopLeft) ''AUG
                XGR.DrawString(SEP, fontSr, XBrushes.Black, New XRect(507, startradius, 0, 0), XStringFormats.TopLeft) ''SEP
                XGR.DrawString(OCT, fontSr, XBrushes.Black, New XRect(525, startradius, 0, 0), XStringFormats.TopLeft) ''OCT
                XGR.DrawString(NOV, fontSr, XBrushes.Black, New XRect(543, startradius, 0, 0), XStringFormats.TopLeft) ''NOV
                XGR.DrawString(DEC, fontSr, XBrushes.Black, New XRect(561, startradius, 0, 0), XStringFormats.TopLeft) ''DEC

                ' Moves down 12 points for the next row; there is no other per-row spacing.
                startradius += 12
            Next

            ' The legend is drawn on every page below the table, at y=768 and 780, just under
            ' where the stripes end at 764.
            XGR.DrawString("Note :  'Yly' = 'Yearly Premium Mode', 'Hly' = 'Half-Yearly Premium Mode', 'Qly' = 'Quarterly Premium Mode'", fontHead, XBrushes.Black, New XRect(15, 768, 0, 0), XStringFormats.TopLeft)
            XGR.DrawString("             'Mly' = 'Monthly/ECS Premium Mode', 'Sgl' = 'Single Premium Mode'.", fontHead, XBrushes.Black, New XRect(15, 780, 0, 0), XStringFormats.TopLeft)

            ' Shifts the row window forward by one page. ending may run past the row count here,
            ' but it is cut back when the last page starts.
            strt += PerPageRecord
            ending += PerPageRecord
            tsry -= PerPageRecord

        Next
    End Sub


End Class
