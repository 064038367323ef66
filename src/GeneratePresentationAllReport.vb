Imports PdfSharp.Pdf

''' <summary>
''' Viewer of the report lists. The report forms build the list with Pdfpages and hand it over in
''' one of the document fields (ABC_New_Reports: showsheet, NewBussines/SBDue/PaidupPolicy: a,
''' ClosedPolicy: myPDF, singlepolicy: pdfPages) with its heading in TopHeading, b, Heading or
''' strmode, then call Show(). The list is saved to ECircular/AllReport.pdf and shown; Save
''' copies it under Common.saveFileName.
''' </summary>
Public Class GeneratePresentationAllReport
    Public showsheet, a, myPDF, pdfPages As PdfDocument
    Public TopHeading, b, Heading, strmode As String

    ''' <summary>
    ''' Show() on a form that is already open only activates it, so the handed-over list is picked up
    ''' on Activated too. The fields are cleared once shown, so each list is saved once.
    ''' </summary>
    Private Sub GeneratePresentationAllReport_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load, MyBase.Activated
        Dim document As PdfDocument = If(showsheet, If(a, If(myPDF, pdfPages)))
        If document Is Nothing Then Exit Sub
        Me.Text = TopHeading & b & Heading & strmode
        showsheet = Nothing : a = Nothing : myPDF = Nothing : pdfPages = Nothing
        TopHeading = "" : b = "" : Heading = "" : strmode = ""

        System.IO.Directory.CreateDirectory(Application.StartupPath & "/ECircular")
        document.Save(Application.StartupPath & "/ECircular/AllReport.pdf")
        AxAcroPDF1.src = Application.StartupPath & "/ECircular/AllReport.pdf"
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Common.SAVEPDF(AxAcroPDF1, Common.saveFileName)
    End Sub
End Class
