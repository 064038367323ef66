' Builds a PDF document for the single-file presentation. It first calls AgentDetails and picks a
' cash-flow value from grid row 6 according to the selected payment mode. It then opens an A4 page
' with a full-page background image and counts the rows of the CashFlowSheetSummary table. Next it
' loads that table's ten columns into a DataTable and binds the table to a grid. Finally it passes
' the grid and the document to AddPageCashFlow, which adds the cash-flow page.
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Data.OleDb
Imports System.Data
Imports PdfSharp.Fonts
Partial Module Pdfpages

#Region "SINGLE DEPENDENT MULTIPLE INCOME***********************************************************"
    Public Function SingleFile() As PdfDocument
        AgentDetails()


        Dim strcashflow As String = ""

        '-------------------------PERFORM CALCULATION HERE

        If Mainpr.ComboMode.Text = "Yearly" Then

            strcashflow = Mainpr.D1.Rows(6).Cells(3).Value
        End If
        If Mainpr.ComboMode.Text = "Half-Yearly" Then

            strcashflow = Mainpr.D1.Rows(6).Cells(4).Value
        End If
        If Mainpr.ComboMode.Text = "Quarterly" Then

            strcashflow = Mainpr.D1.Rows(6).Cells(5).Value
        End If
        If Mainpr.ComboMode.Text = "M-ECS/SSS" Then

            strcashflow = Mainpr.D1.Rows(6).Cells(6).Value
        End If
        If Mainpr.ComboMode.Text = "Monthly" Then

            strcashflow = Mainpr.D1.Rows(6).Cells(7).Value
        End If
        If Mainpr.ComboMode.Text = "Single" Then

            strcashflow = Mainpr.D1.Rows(6).Cells(8).Value
        End If

        Dim document As PdfDocument = New PdfDocument()

        Dim page As PdfPage = document.AddPage()
        page.Size = PdfSharp.PageSize.A4
        ' The image is drawn at 8,20 points and is 578 by 795 points, nearly covering an A4 page
        ' of 595 by 842 points.
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        'ESSENTIAL INSURANCE SOLUTION
        gfx.DrawImage(ToXImage(GeneratePresentation.PicPDF.Image), 8, 20, 578, 795)
        '-------------------------------------E I S    D e s i g n



        Dim iNo As Integer = 0
        ' The count query yields one row with one column, which reader(0) reads after the single
        ' Read call.
        Dim commandtext As String = "select Count(xAge) from CashFlowSheetSummary"
        Dim cmd As OleDbCommand = Nothing
        Dim reader As OleDbDataReader = Nothing
        Dim dbConn As New OleDbConnection(m.strConnXLDB)
        If dbConn.State = ConnectionState.Open Then
            dbConn.Close()
        End If
        dbConn.Open()
        cmd = New OleDbCommand(commandtext, dbConn)
        Try
        reader = cmd.ExecuteReader()

        reader.Read()

        iNo = reader(0)
        Finally
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
        cmd.Dispose()
        End Try
        cmd = Nothing

        Dim CmdText As String = "select xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount from CashFlowSheetSummary"
        Dim dbConnInsured As New OleDbConnection(m.strConnXLDB)
        If dbConnInsured.State = ConnectionState.Open Then
            dbConnInsured.Close()
        End If
        dbConnInsured.Open()
        Dim cmdInsured As New OleDbCommand(CmdText, dbConnInsured)
        Dim daInsured As New OleDbDataAdapter(cmdInsured)
        Dim dtInsured As New DataTable
        ' Fill opens no extra session here, and the filled table stays readable after the
        ' connection closes below.
        daInsured.Fill(dtInsured)
        daInsured.Dispose()
        cmdInsured.Dispose()
        dbConnInsured.Close()
        dbConnInsured.Dispose()

        Dim DatTst1 As New DataGridView

        ' The cash-flow page is built from this grid, so it must be bound before AddPageCashFlow
        ' runs. Its own (unbound) designer columns go first: binding adds the table's columns after
        ' them, and DVColumn counts from the table's first column.
        MoneyBackWithPension820.DataGridView1.Columns.Clear()
        MoneyBackWithPension820.DataGridView1.DataSource = dtInsured

        ' The eleven-entry array gives table column indexes: 0 is xYear and 9 is xSBMatAmount,
        ' with xYear used twice.
        NewPDFReport.ReportPages.AddPageCashFlow(Mainpr.txtNameTitle1.Text & " " & Mainpr.txtLA.Text, Mainpr.txtEntryAge.Text, GeneratePresentation.GDComboAgencyCode.Text, "YARIPTNSLM", {0, 1, 0, 2, 3, 4, 5, 6, 7, 8, 9}, MoneyBackWithPension820.DataGridView1, document)


        Return document 'Finally, Show off a work of art.
    End Function


#End Region
End Module
