Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports PdfSharp.Pdf.Content
Imports PdfSharp.Pdf.Content.Objects
Imports System.Text.RegularExpressions
Imports Perfect_Agent_Plus

''' <summary>
''' PDF output (H6): a report list written by Pdfpages and read back with PDFsharp's reader; the Retirement-II (815)
''' presentation and its twins (814, 814815) read back with pdftotext; the agency-details cover read back with tesseract.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class PdfTests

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
        System.IO.File.Delete(path)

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

        ' A database null cell is printed empty and the list is still written.
        Dim dg As New DataGridView() With {.AllowUserToAddRows = False}
        dg.Columns.Add("PolicyNo", "Policy No.") : dg.Columns.Add("Mobile", "Mobile No.")
        dg.Rows.Add("POL-031", DBNull.Value)
        Assert.Equal(1, Perfect_Agent_Plus.Pdfpages.TestNew(dg, 1, 2, {0, 1}, {50, 110}, 70, 25, {"Policy No.", "Mobile No."}, "Closed Policies", "", {"", ""}).PageCount)
    End Sub

    <Fact>
    Public Sub Retirement815_PdfHasOneSummaryPageAndItsRowPagesTakeAnUnknownAgency()
        Dim pdf As String = System.IO.Path.Combine(Application.StartupPath, "ECircular", "PN815.pdf")
        Dim kept As Byte() = If(System.IO.File.Exists(pdf), System.IO.File.ReadAllBytes(pdf), Nothing)
        Execute("insert into AgencyMaster (AgencyCode, AgencyName) values (?,?)", "PDF-815", "Agent Seven")
        Dim f As New Pen815()
        Try
            f.Show()
            f.GDComboAgencyCode.SelectedItem = "PDF-815"
            f.txtName.Text = "RAVI" : f.txtAge.Text = "30" : f.txtYlyPrmBudget.Text = "100000"
            Invoke(f, "txtAge_Leave", f, EventArgs.Empty)
            f.txtToAge.Text = "48"
            f.Button2.PerformClick()

            ' Ages 45 to 100 and the total: 57 rows, drawn on two pages, then one summary page.
            Assert.Equal(57, f.DataGridView6.Rows.Count)
            Dim text As String = PdfText(pdf)
            Assert.Equal(2, Regex.Matches(text, "Benefits during the Retirement Period").Count)
            Assert.Equal(1, Regex.Matches(text, "Summary Of Presentation").Count)

            ' An agency code with no AgencyMaster row leaves the agency lines blank; the pages are still drawn.
            CType(Member(f, "sss"), String())(17) = "NO-SUCH"
            Dim doc As New PdfDocument()
            Invoke(f, "NewPages4", doc)
            Invoke(f, "NewPages4B", doc)
            Assert.Equal(2 + Regex.Matches(text, "Summary Of Presentation").Count, doc.PageCount)
            ' Shown for such a code, the whole presentation is written.
            f.GDComboAgencyCode.Items.Add("NO-SUCH") : f.GDComboAgencyCode.SelectedItem = "NO-SUCH"
            System.IO.File.Delete(pdf)
            f.Button2.PerformClick()
            Assert.Contains("RAVI", PdfText(pdf))
            ' So is its HTML cover.
            Invoke(f, "HTML")
        Finally
            f.Close()
            Execute("delete from AgencyMaster where AgencyCode='PDF-815'")
            If kept Is Nothing Then System.IO.File.Delete(pdf) Else System.IO.File.WriteAllBytes(pdf, kept)
            Process.Start("rm", "-f """ & Application.StartupPath & "\ImageName.jpg""").WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub Retirement814815_PdfHasOneSummaryPageAndHtmlCoversTakeAnUnknownAgency()
        Dim pdf As String = System.IO.Path.Combine(Application.StartupPath, "ECircular", "PN814815.pdf")
        Dim kept As Byte() = If(System.IO.File.Exists(pdf), System.IO.File.ReadAllBytes(pdf), Nothing)
        Dim f As New SO814815()
        Dim p As New Pen814()
        Try
            f.Show()
            f.txtPlan.SelectedItem = "815"
            f.txtName.Text = "RAVI" : f.txtAge.Text = "18" : f.txtYlyPrmBudget.Text = "100000"
            Invoke(f, "txtAge_Leave", f, EventArgs.Empty)
            f.txtToAge.SelectedIndex = f.txtToAge.Items.Count - 1
            f.GDComboAgencyCode.Items.Add("NO-SUCH") : f.GDComboAgencyCode.SelectedItem = "NO-SUCH"
            f.Button2.PerformClick()
            ' Plan 815 at age 18, to the last To age: 69 rows, drawn on two pages, then one summary page.
            Assert.Equal(69, f.DataGridView6.Rows.Count)
            Assert.Equal(1, Regex.Matches(PdfText(pdf), "Summary Of Presentation").Count)
            ' The HTML covers are drawn for an agency code with no AgencyMaster row.
            Invoke(f, "HTMLww")
            p.Show()
            p.txtName.Text = "RAVI" : p.txtAge.Text = "30" : p.txtYlyPrmBudget.Text = "100000"
            Invoke(p, "txtAge_Leave", p, EventArgs.Empty)
            p.GDComboAgencyCode.Items.Add("NO-SUCH") : p.GDComboAgencyCode.SelectedItem = "NO-SUCH"
            p.Button2.PerformClick()
            Invoke(p, "HTMLww")
        Finally
            f.Close() : p.Close()
            If kept Is Nothing Then System.IO.File.Delete(pdf) Else System.IO.File.WriteAllBytes(pdf, kept)
            Process.Start("rm", "-f """ & Application.StartupPath & "\ImageName.jpg""").WaitForExit()
        End Try
    End Sub

    ''' <summary>The text tesseract reads on an image; the path goes to it as written (libgdiplus saves a "\" path so).</summary>
    Private Shared Function Ocr(ByVal image As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("tesseract", """" & image & """ - --psm 6") With {.RedirectStandardOutput = True, .RedirectStandardError = True, .UseShellExecute = False})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub AgencyDetailsCover_IsPreparedForTheClientByTheAgencyChosenInThePresentation()
        Dim jpg As String = Application.StartupPath & "\ImageName.jpg"
        Execute("insert into AgencyMaster (AgencyCode, AgencyName) values (?,?)", "PDF-IMG", "Agent Seven")
        Dim f As New images()
        Try
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.GDComboAgencyCode.Text = "PDF-IMG"
            Perfect_Agent_Plus.My.MyProject.Forms.Mainpr.txtNameTitle1.Text = "Mrs."
            Perfect_Agent_Plus.My.MyProject.Forms.Mainpr.txtLA.Text = "SUNITA"
            Invoke(f, "Button1_Click", f, EventArgs.Empty)
            Dim cover As String = Ocr(jpg)
            Assert.Contains("Agent Seven", cover)
            Assert.Contains("SUNITA", cover)
            ' With no agency chosen the cover is still made, without the agency lines.
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation.GDComboAgencyCode.Text = ""
            Invoke(f, "Button1_Click", f, EventArgs.Empty)
        Finally
            f.Dispose()
            Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation = Nothing
            Perfect_Agent_Plus.My.MyProject.Forms.Mainpr = Nothing
            Execute("delete from AgencyMaster where AgencyCode='PDF-IMG'")
            Process.Start("rm", "-f """ & jpg & """").WaitForExit()
        End Try
    End Sub

End Class
