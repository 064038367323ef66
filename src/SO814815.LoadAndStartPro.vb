' Builds and shows a PDF illustration from a grid of year-by-year rows. On load, the form fills
' its combo boxes and agency list with defaults. ShowTwoParts then splits the rows of
' DataGridView2 into two grids, DataGridView5 and DataGridView6, and appends a totals row to each.
' StartPro copies chosen cells from those two grids into the shared sss array, draws the pages
' through the NewPages routines and saves the result for the embedded viewer. ShowTwoParts must
' run before StartPro, because StartPro reads rows that only ShowTwoParts creates.
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.IO
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew

Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups a digit string with commas: the last three digits form one group and the digits
    ''' before them are grouped in pairs. For example, "1234567" gives "12,34,567" and "123456"
    ''' gives "1,23,456".
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim rr As String = ""
        ' Strings of up to three characters need no separator and come back unchanged.
        If a.Length = 0 Then rr = (a)
        If a.Length = 1 Then rr = (a)
        If a.Length = 2 Then rr = (a)
        If a.Length = 3 Then rr = (a)
        If a.Length = 4 Then rr = Mid(a, 1, 1) + "," + Mid(a, 2, 3)
        If a.Length = 5 Then rr = Mid(a, 1, 2) + "," + Mid(a, 3, 3)
        If a.Length = 6 Then rr = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 3)
        If a.Length = 7 Then rr = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 3)
        If a.Length = 8 Then rr = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 3)
        If a.Length = 9 Then rr = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 3)
        If a.Length = 10 Then rr = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 3)
        If a.Length = 11 Then rr = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 2) + "," + Mid(a, 9, 3)
        ' No branch matches a string longer than twelve characters, so such input returns the
        ' empty string.
        If a.Length = 12 Then rr = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 2) + "," + Mid(a, 10, 3)
        Return rr
    End Function

    ''' <summary>
    ''' Sets the default selections and the layout before the user builds an illustration.
    ''' </summary>
    Private Sub SO814815_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dim _With1 = txtPlan
        _With1.SelectedIndex = 0

        dim _With2 = Panel2
        ' Centres Panel2 horizontally as if it were 1000 wide. For a form 1366 wide, the panel's
        ' left edge is (1366 - 1000) / 2 = 183.
        _With2.Location = New Point((Me.Width - 1000) / 2, 0)
        _With2.Height = Me.Height - 45
        
        dim _With3 = AxAcroPDF1
        ' The viewer is kept 40 shorter than the panel, and the panel is 45 shorter than the form.
        _With3.Height = Panel2.Height - 40
        

        Acopy.Checked = True

        dim _With4 = txtinflationrate
        ' Clearing first keeps the list from doubling if Load runs again. The list holds 25 rates
        ' from 0.00 to 12.00 in steps of 0.50.
        _With4.Items.Clear()
        _With4.Items.Add("0.00")
        _With4.Items.Add("0.50")
        _With4.Items.Add("1.00")
        _With4.Items.Add("1.50")
        _With4.Items.Add("2.00")
        _With4.Items.Add("2.50")
        _With4.Items.Add("3.00")
        _With4.Items.Add("3.50")
        _With4.Items.Add("4.00")
        _With4.Items.Add("4.50")
        _With4.Items.Add("5.00")
        _With4.Items.Add("5.50")
        _With4.Items.Add("6.00")
        _With4.Items.Add("6.50")
        _With4.Items.Add("7.00")
        _With4.Items.Add("7.50")
        _With4.Items.Add("8.00")
        _With4.Items.Add("8.50")
        _With4.Items.Add("9.00")
        _With4.Items.Add("9.50")
        _With4.Items.Add("10.00")
        _With4.Items.Add("10.50")
        _With4.Items.Add("11.00")
        _With4.Items.Add("11.50")
        _With4.Items.Add("12.00")

        _With4.SelectedIndex = 0

        dim _With5 = txttitle
        _With5.Items.Clear()
        _With5.Items.Add("Mr.")
        _With5.Items.Add("Mrs.")
        _With5.Items.Add("Miss.")
        _With5.Items.Add("Mast.")
        _With5.Items.Add("Shri ")
        _With5.Items.Add("Smt.")
        _With5.Items.Add("Doc.")
        ' The empty entry allows a name with no title.
        _With5.Items.Add("")

        _With5.Text = "Mr."

        ' NewPages1 later reads the chosen agency code back from this combo box to find the agency
        ' details.
        Call FillAgeents(GDComboAgencyCode)
     
        dim _With6 = ComboTRH
        _With6.Items.Clear()
        _With6.Items.Add("0")
        _With6.Items.Add("10.3")
        _With6.Items.Add("20.6")
        _With6.Items.Add("30.9")
        ' Defaults to the last of the four listed values.
        _With6.Text = "30.9"
    End Sub

    ''' <summary>
    ''' Rebuilds both output grids from scratch, so calling it again does not add rows twice.
    ''' </summary>
    Private Sub ShowTwoParts()
        DataGridView5.Rows.Clear()
        DataGridView6.Rows.Clear()

        Dim counter As Integer = 0
        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Item(9, i).Value = "0" Then
                counter += 1
            Else
                Exit For
            End If
        Next
        Dim Part_A As Integer = 0
        Dim Part_B As Integer = 0
        Dim Part_Add As Integer = 0

        Dim count As Integer = 0

        ' The number of rows in the first part is the gap between the two ages. For example, age
        ' 30 and from-age 45 give 15 rows, at indexes 0 to 14; a gap of zero or less gives no
        ' rows.
        Dim t As Integer = (Val(txtFromAge.Text) - Val(txtAge.Text))
        For i As Integer = 0 To t - 1
            count += 1
            DataGridView5.Rows.Add()
            DataGridView5.Item(0, i).Value = DataGridView2.Item(0, i).Value
            DataGridView5.Item(1, i).Value = DataGridView2.Item(1, i).Value
            DataGridView5.Item(2, i).Value = DataGridView2.Item(2, i).Value
            DataGridView5.Item(3, i).Value = DataGridView2.Item(3, i).Value
            DataGridView5.Item(4, i).Value = DataGridView2.Item(4, i).Value
            DataGridView5.Item(5, i).Value = DataGridView2.Item(5, i).Value
            DataGridView5.Item(6, i).Value = DataGridView2.Item(6, i).Value
            DataGridView5.Item(7, i).Value = DataGridView2.Item(7, i).Value

            ' These cells are added as Integer values, so fractional parts are rounded away.
            Part_A = Part_A + DataGridView2.Item(5, i).Value
            Part_B = Part_B + DataGridView2.Item(6, i).Value
            Part_Add = Part_Add + DataGridView2.Item(7, i).Value

            DataGridView5.Item(8, i).Value = DataGridView2.Item(8, i).Value
            DataGridView5.Item(9, i).Value = DataGridView2.Item(9, i).Value
            DataGridView5.Item(10, i).Value = DataGridView2.Item(10, i).Value
        Next
        ' The totals row sits after the copied rows, which is why StartPro reads the last year of
        ' this part at Rows.Count - 2.
        DataGridView5.Rows.Add("", "", "", "", "", Part_A, Part_B, Part_Add, "", "", "")

        Part_A = 0
        Part_B = 0
        Part_Add = 0

        Dim Maturity_Ben As Integer = 0
        Dim Total_Ben As Integer = 0
        ' count ends equal to t, so the second part starts where the first part stopped. i - t
        ' maps that first row to index 0.
        For i As Integer = count To DataGridView2.Rows.Count - 1
            DataGridView6.Rows.Add()
            DataGridView6.Item(0, i - t).Value = DataGridView2.Item(0, i).Value
            DataGridView6.Item(1, i - t).Value = DataGridView2.Item(1, i).Value
            DataGridView6.Item(2, i - t).Value = DataGridView2.Item(2, i).Value
            DataGridView6.Item(3, i - t).Value = DataGridView2.Item(3, i).Value
            DataGridView6.Item(4, i - t).Value = DataGridView2.Item(4, i).Value
            DataGridView6.Item(5, i - t).Value = DataGridView2.Item(5, i).Value
            DataGridView6.Item(6, i - t).Value = DataGridView2.Item(6, i).Value
            DataGridView6.Item(7, i - t).Value = DataGridView2.Item(7, i).Value

            Part_A = Part_A + DataGridView2.Item(5, i).Value
            Part_B = Part_B + DataGridView2.Item(6, i).Value
            Part_Add = Part_Add + DataGridView2.Item(7, i).Value

            ' Columns 9 and 10 are totalled only for the second part.
            Maturity_Ben = Maturity_Ben + DataGridView2.Item(9, i).Value
            Total_Ben = Total_Ben + DataGridView2.Item(10, i).Value
            DataGridView6.Item(8, i - t).Value = DataGridView2.Item(8, i).Value
            DataGridView6.Item(9, i - t).Value = DataGridView2.Item(9, i).Value
            DataGridView6.Item(10, i - t).Value = DataGridView2.Item(10, i).Value
        Next
        DataGridView6.Rows.Add("", "", "", "", "", Part_A, Part_B, Part_Add, "", Maturity_Ben, Total_Ben)

    End Sub

    ''' <summary>
    ''' Fills slots 0, 2, 4, 6, 9 and 15 of sss from the two split grids, then adds pages in a fixed
    ''' order so that page 1 comes first.
    ''' </summary>
    Private Sub StartPro()

        ' Any error jumps to the end and shows its message, so the viewer keeps whatever document
        ' it showed before.
        On Error GoTo Err_Print
        Dim document As PdfDocument

        document = New PdfDocument()

        sss(0) = DataGridView5.Rows(0).Cells(4).Value
        sss(2) = DataGridView5.Rows(0).Cells(3).Value

        ' Count - 2 skips the appended totals row and lands on the last year of the first part.
        sss(4) = DataGridView5.Rows(DataGridView5.Rows.Count - 2).Cells(3).Value

        ' These cells come from the first year row of the second part.
        sss(6) = DataGridView6.Rows(0).Cells(0).Value

        sss(9) = DataGridView6.Rows(0).Cells(9).Value

        sss(15) = DataGridView5.Rows(0).Cells(4).Value

        Call NewPages1(document)
        Call NewPages2(document)
        Call NewPages3(document)
        Call NewPages4(document)
        Call NewPages4B(document)
        ' The page from NewPages5 is added only while Acopy is checked, which it is by default
        ' after Load.
        If (Acopy.Checked = True) Then
            Call NewPages5(document)
        End If

        If (File.Exists(Application.StartupPath + "/ECircular/" + "PN814815.pdf") = True) Then
            ' Loading "none" first lets the viewer release the old file so that it can be deleted
            ' and replaced.
            AxAcroPDF1.LoadFile("none")
            File.Delete(Application.StartupPath + "/ECircular/" + "PN814815.pdf")
            document.Save(Application.StartupPath + "/ECircular/" + "PN814815.pdf")
        Else
            document.Save(Application.StartupPath + "/ECircular/" + "PN814815.pdf")
        End If
        ' Pointing the viewer at the saved path shows the new document.
        AxAcroPDF1.src = Application.StartupPath + "/ECircular/" + "PN814815.pdf"
        Exit Sub
Err_Print:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Module3.q.strCompany)
    End Sub

    ''' <summary>
    ''' Draws the cover page: a full-page background image with the plan text and the agency's
    ''' details laid over it.
    ''' </summary>
    Private Sub NewPages1(ByVal document As PdfDocument)
        Dim strConnAgent As New OleDbConnection(u.strConnAgent)
        ' GetAgency returns a list of agency fields. Indexes 0 to 6 are drawn below as name lines,
        ' address parts and contact lines.
        Dim Newstate = Common.GetAgency(GDComboAgencyCode.Text)
        ' A contact line that begins "0 Mob." loses its first two characters. For example, "0 Mob.
        ' x" becomes "Mob. x".
        If Mid(Newstate(5), 1, 6) = "0 Mob." Then
            Newstate(5) = Newstate(5).Remove(0, 2)
        End If
        Dim page As PdfPage = document.AddPage
        page.Size = PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim fcourb As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        Dim fcourb1 As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        Dim fcourb7 As New XFont("Verdana", 10, XFontStyleEx.Bold)
        Dim fcourb8 As New XFont("Verdana", 9, XFontStyleEx.Bold)
        Dim fcourb9 As New XFont("Verdana", 9, XFontStyleEx.Regular)

        ' The image covers 571 by 718 points from (10, 50). All text coordinates below are
        ' absolute positions on this A4 page.
        gfx.DrawImage(ImageFind("R4"), 10, 50, 571, 718)

        ' StartPro does not set slots 11 to 14 of sss, so they must already hold the plan name,
        ' the age range and the income when this page is drawn.
        gfx.DrawString(sss(11), fcourb7, XBrushes.Black, New XRect(241, 460, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("for Annual Income of Rs. " + sss(14) + "/-", fcourb9, XBrushes.Black, New XRect(215, 475, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("from age " + sss(12) + " to " + sss(13) + "", fcourb9, XBrushes.Black, New XRect(241, 490, 0, 0), XStringFormats.TopLeft)
        ' The agency block is drawn at x = 140, with lines every 10 points from y = 680 to y =
        ' 720.
        gfx.DrawString(Newstate(0), fcourb8, XBrushes.Black, New XRect(140, 680, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(Newstate(1), fcourb8, XBrushes.Black, New XRect(140, 690, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(Newstate(2) + " " + Newstate(3) + " " + Newstate(4), fcourb9, XBrushes.Black, New XRect(140, 700, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(Newstate(5), fcourb9, XBrushes.Black, New XRect(140, 710, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(Newstate(6), fcourb9, XBrushes.Black, New XRect(140, 720, 0, 0), XStringFormats.TopLeft)

    End Sub

End Class
