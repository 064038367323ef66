Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports PdfSharp.Pdf.Content
Imports PdfSharp.Pdf.Content.Objects
Imports Perfect_Agent_Plus

''' <summary>
''' PDF output (H6): a report list written by Pdfpages and read back with PDFsharp's reader, the
''' report viewer GeneratePresentationAllReport, and the rules of the font resolver the program
''' sets at start.
''' </summary>
<Collection("Forms")>
Public Class PdfTests

    Public Sub New()
        PdfFontResolver.Register()
    End Sub

    ''' <summary>The text shown on a page, its strings in drawing order.</summary>
    Private Shared Function TextOf(ByVal obj As CObject) As String
        Dim s As New System.Text.StringBuilder
        If TypeOf obj Is CString Then s.Append(DirectCast(obj, CString).Value)
        If TypeOf obj Is COperator Then
            For Each o As CObject In DirectCast(obj, COperator).Operands : s.Append(TextOf(o)) : Next
        End If
        If TypeOf obj Is CSequence Then
            For Each o As CObject In DirectCast(obj, CSequence) : s.Append(TextOf(o)) : Next
        End If
        Return s.ToString()
    End Function

    ''' <summary>A closed-policy list of 30 policies, built as ClosedPolicy builds it.</summary>
    Private Shared Function ClosedPolicyList() As PdfDocument
        Dim dg As New DataGridView()
        dg.AllowUserToAddRows = False
        dg.Columns.Add("PolicyNo", "Policy No.")
        dg.Columns.Add("CusName", "Name")
        dg.Columns.Add("Premium", "Premium")
        For r As Integer = 1 To 30
            dg.Rows.Add("POL-" & r.ToString("000"), "Holder " & r, (r * 1000).ToString())
        Next
        Return Perfect_Agent_Plus.Pdfpages.TestNew(dg, 30, 3, {0, 1, 2}, {50, 110, 300}, 70, 25, {"Policy No.", "Name", "Premium"},
                                                   "Closed Policies", "( 01/04/2024 - 31/03/2025 )", {"", "Total:", "465000"})
    End Function

    <Fact>
    Public Sub ReportListIsWrittenOnePagePer25RowsAndReadsBack()
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "PdfTests_ClosedPolicies.pdf")
        ClosedPolicyList().Save(path)

        Dim back As PdfDocument = PdfReader.Open(path, PdfDocumentOpenMode.Import)
        Assert.Equal(2, back.PageCount)
        ' Landscape Letter, as the list is laid out (PDFsharp 6 needs Size before Orientation).
        Assert.Equal(792.0, back.Pages(0).Width.Point)
        Dim page1 As String = TextOf(ContentReader.ReadContent(back.Pages(0)))
        Dim page2 As String = TextOf(ContentReader.ReadContent(back.Pages(1)))
        Assert.Contains("Closed Policies", page1)
        Assert.Contains("POL-001", page1)
        Assert.Contains("POL-025", page1)
        Assert.DoesNotContain("POL-026", page1)
        Assert.Contains("POL-030", page2)
        Assert.Contains("30000", page2)
        Assert.Contains("465000", page2)
    End Sub

    <Fact>
    Public Sub ReportViewerSavesTheHandedOverListAndShowsIt()
        Dim viewer As New GeneratePresentationAllReport()
        Try
            viewer.Heading = "Closed Policy"
            viewer.myPDF = ClosedPolicyList()
            viewer.Show()
            Dim file As String = Application.StartupPath & "/ECircular/AllReport.pdf"
            Assert.Equal(file, viewer.AxAcroPDF1.src)
            Assert.Equal("Closed Policy", viewer.Text)
            Assert.Equal(2, PdfReader.Open(file, PdfDocumentOpenMode.Import).PageCount)
            ' Handed over once: the fields are cleared, so activating the viewer again saves nothing new.
            Assert.Null(viewer.myPDF)
        Finally
            viewer.Close()
        End Try
    End Sub

    <Fact>
    Public Sub VerdanaAndArialResolveToTheirOwnBoldFaces()
        Dim r As New PdfFontResolver()
        Dim verdanaBold = r.ResolveTypeface("Verdana", True, False)
        Dim arialBold = r.ResolveTypeface("Arial", True, False)
        Assert.Contains(System.IO.Path.GetFileName(verdanaBold.FaceName), {"verdanab.ttf", "DejaVuSans-Bold.ttf"})
        Assert.Contains(System.IO.Path.GetFileName(arialBold.FaceName), {"arialbd.ttf", "LiberationSans-Bold.ttf"})
        Assert.False(verdanaBold.MustSimulateBold)
        Assert.Equal(CInt(New System.IO.FileInfo(arialBold.FaceName).Length), r.GetFont(arialBold.FaceName).Length)
    End Sub

    <Fact>
    Public Sub UnknownFamilyIsDrawnWithArial()
        Dim r As New PdfFontResolver()
        Assert.Equal(r.ResolveTypeface("Arial", False, False).FaceName, r.ResolveTypeface("Tahoma", False, False).FaceName)
    End Sub

    <Fact>
    Public Sub MissingFacesAreSimulatedAndNoFileGivesNothing()
        Dim saved As String() = PdfFontResolver.FontFolders
        Dim dir As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "PdfTests_fonts")
        System.IO.Directory.CreateDirectory(dir)
        Try
            ' Only the regular face is there: bold italic is drawn from it, thickened and slanted.
            System.IO.File.Copy(New PdfFontResolver().ResolveTypeface("Verdana", False, False).FaceName, System.IO.Path.Combine(dir, "DejaVuSans.ttf"), True)
            PdfFontResolver.FontFolders = {dir}
            Dim r As New PdfFontResolver()
            Dim bi = r.ResolveTypeface("Verdana", True, True)
            Assert.Equal(System.IO.Path.Combine(dir, "DejaVuSans.ttf"), bi.FaceName)
            Assert.True(bi.MustSimulateBold)
            Assert.True(bi.MustSimulateItalic)
            Assert.Null(r.ResolveTypeface("Arial", False, False))
        Finally
            PdfFontResolver.FontFolders = saved
            System.IO.Directory.Delete(dir, True)
        End Try
    End Sub
End Class
