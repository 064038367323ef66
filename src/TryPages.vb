' Builds a one-page A4 "Premium Due" PDF with PdfSharp and shows it in an embedded PDF viewer.
' Button2 has premiumDue draw into a new document, saves it to ECircular/Premium.pdf under the
' startup folder, and points the viewer at that file. premiumDue draws the agency header from
' GetAgency, then five free-placed strings whose text, font code and coordinates come from text
' boxes, then a fixed table and a footer. Button3 turns those same five text-box settings into
' DrawString source lines, so a layout tried on screen can be copied as code.
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Perfect_Agent_Plus.PerFectNew.Module12
Imports Perfect_Agent_Plus.Module8
Imports Perfect_Agent_Plus.Common

Public Class TryPages
    Dim conn As New OleDb.OleDbConnection(strConnAgent)
    ''' <summary>
    ''' Arial fonts from 7 to 20 points, regular and bold, created once and shared by all instances;
    ''' premiumDue uses the 7, 8, 11 and 12 point ones for the header, table and disclaimer.
    ''' </summary>
    Public Shared Arial7R As New XFont("Arial", 7, XFontStyleEx.Regular)
    Public Shared Arial7B As New XFont("Arial", 7, XFontStyleEx.Bold)
    Public Shared Arial8R As New XFont("Arial", 8, XFontStyleEx.Regular)
    Public Shared Arial8B As New XFont("Arial", 8, XFontStyleEx.Bold)
    Public Shared Arial9R As New XFont("Arial", 9, XFontStyleEx.Regular)
    Public Shared Arial9B As New XFont("Arial", 9, XFontStyleEx.Bold)
    Public Shared Arial10R As New XFont("Arial", 10, XFontStyleEx.Regular)
    Public Shared Arial10B As New XFont("Arial", 10, XFontStyleEx.Bold)
    Public Shared Arial11R As New XFont("Arial", 11, XFontStyleEx.Regular)
    Public Shared Arial11B As New XFont("Arial", 11, XFontStyleEx.Bold)
    Public Shared Arial12R As New XFont("Arial", 12, XFontStyleEx.Regular)
    Public Shared Arial12B As New XFont("Arial", 12, XFontStyleEx.Bold)
    Public Shared Arial13R As New XFont("Arial", 13, XFontStyleEx.Regular)
    Public Shared Arial13B As New XFont("Arial", 13, XFontStyleEx.Bold)
    Public Shared Arial14R As New XFont("Arial", 14, XFontStyleEx.Regular)
    Public Shared Arial14B As New XFont("Arial", 14, XFontStyleEx.Bold)
    Public Shared Arial15R As New XFont("Arial", 15, XFontStyleEx.Regular)
    Public Shared Arial15B As New XFont("Arial", 15, XFontStyleEx.Bold)
    Public Shared Arial20R As New XFont("Arial", 20, XFontStyleEx.Regular)
    Public Shared Arial20B As New XFont("Arial", 20, XFontStyleEx.Bold)
    ''' <summary>
    ''' Parses a font code: Val of the first two characters gives the size and the third picks bold
    ''' or regular, so "09B" gives Arial 9 bold and "12R" Arial 12 regular. For "8B", Val("8B") is 8
    ''' and the third character is empty, so neither branch runs and v keeps its default enum value.
    ''' </summary>
    Private Function FS(ByVal stg As String) As XFont
        Dim v As XFontStyleEx
        Dim sz As Integer = Val(Mid(stg, 1, 2))
        Dim t As String = Mid(stg, 3, 1)
        If t = "B" Then v = XFontStyleEx.Bold
        If t = "R" Then v = XFontStyleEx.Regular
        Dim xf As New XFont("Arial", sz, v)
        Return xf
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ddfdsf()
    End Sub
    ''' <summary>
    ''' A fresh document is built on every click, so earlier output is never appended to.
    ''' </summary>
    Private Sub ddfdsf()
        Dim doc As New PdfDocument()

        Call premiumDue(doc)
        ' When the file already exists, the viewer is first given "none" so it stops showing
        ' Premium.pdf before that file is deleted and rewritten.
        If (File.Exists(Application.StartupPath + "/ECircular/Premium.pdf")) Then

            Me.AxAcroPDF1.LoadFile("none")
            System.IO.File.Delete(Application.StartupPath + "/ECircular/Premium.pdf")
            doc.Save(Application.StartupPath + "/ECircular/Premium.pdf")
        Else

            doc.Save(Application.StartupPath + "/ECircular/Premium.pdf")
        End If
        ' Assigning src makes the viewer load the newly saved file.
        Me.AxAcroPDF1.src = Application.StartupPath + "/ECircular/Premium.pdf"
    End Sub
    Private Sub premiumDue(ByVal document As PdfDocument)
        ' Indexes 0 to 6 of the returned array are drawn below, so GetAgency must return at least
        ' seven entries for the selected code.
        Dim ag() As String = GetAgency(GDComboAgencyCode.Text)
        ' Drops the first two characters when the phone line starts with "0 Mob.", so "0 Mob. x"
        ' becomes "Mob. x".
        If Mid(ag(5), 1, 6) = "0 Mob." Then ag(5) = ag(5).Remove(0, 2)

        Dim thinpen As New XPen(XColor.FromArgb(0, 0, 0))
        Dim thinpen2 As New XPen(XColor.FromArgb(0, 0, 0))

        Dim ara() As Integer = New Integer() {Val(txt1.Text), Val(txt2.Text), Val(txt3.Text), Val(txt4.Text), Val(txt5.Text), _
                                               Val(txt6.Text), Val(txt7.Text), Val(txt8.Text), Val(txt9.Text)}
        Dim lines(100) As String

        ' X positions of the nine table columns, in the same order as the header labels, from
        ' Policy No. at 90 to Premium at 440.
        Dim pos() As Integer = New Integer() {90, 140, 190, 215, 240, 270, 315, 390, 440}
        Dim page As PdfPage = document.AddPage()
        page.Size = PageSize.A4
        ' Y of the table header row. Val gives 0 for empty or non-numeric text, which would put
        ' the header at the top edge.
        Dim yp As Integer = Val(TextBox5.Text)
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        ' The header image is drawn first, so the agency text and logo are painted over it.
        gfx.DrawImage(ToXImage(Images.picNewHeader.Image), 8, 18, 580, 117)
        gfx.DrawImage(ToXImage(Images.PiclicLogo.Image), 418, 22, 150, 80)

        ' The heavier 1.5 pen is for the two rules around the header row and the lighter one for
        ' the rule under the data row.
        thinpen.Width = 1.5
        thinpen2.Width = 1

        ' Agency lines sit at x 14 and y 24 to 113, inside the header image, which spans y 18 to
        ' 135.
        gfx.DrawString(ag(0), Arial11B, XBrushes.Black,
                       New XRect(14, 24, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(ag(1), Arial11R, XBrushes.DarkBlue,
                       New XRect(14, 41, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(ag(2), Arial8R, XBrushes.Black,
                       New XRect(14, 65, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(ag(3), Arial8R, XBrushes.Black,
                       New XRect(14, 77, 0, 0), XStringFormats.TopLeft)

        gfx.DrawString(ag(4), Arial8R, XBrushes.Black,
                       New XRect(14, 89, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(ag(5), Arial8R, XBrushes.Black,
                       New XRect(14, 101, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(ag(6), Arial8R, XBrushes.Black,
                       New XRect(14, 113, 0, 0), XStringFormats.TopLeft)

        gfx.DrawString("Premium Due", Arial12B, XBrushes.Black, _
                                   New XRect(290, 145, 0, 0), XStringFormats.TopLeft)

        ' Each of the five custom strings takes its text, an FS font code and an x/y pair from
        ' text boxes. The pairs are not in sequence: TextBox6/7 serve the first string and
        ' TextBox11/10 the second, x first. A zero-size rectangle with TopLeft puts the text's
        ' top-left corner at that point.
        gfx.DrawString(txtSt1.Text, FS(TextBox8.Text), XBrushes.Black, _
                                   New XRect(Val(TextBox6.Text), Val(TextBox7.Text), 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(txtSt2.Text, FS(TextBox9.Text), XBrushes.Black, _
                                   New XRect(Val(TextBox11.Text), Val(TextBox10.Text), 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(txtSt3.Text, FS(TextBox12.Text), XBrushes.Black, _
                                   New XRect(Val(TextBox14.Text), Val(TextBox13.Text), 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(txtSt4.Text, FS(TextBox15.Text), XBrushes.Black, _
                                   New XRect(Val(TextBox17.Text), Val(TextBox16.Text), 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(txtSt5.Text, FS(TextBox2.Text), XBrushes.Black, _
                                   New XRect(Val(TextBox4.Text), Val(TextBox3.Text), 0, 0), XStringFormats.TopLeft)



        ' Header labels share the row at yp, one at each pos column.
        gfx.DrawString("Policy No.", Arial8B, XBrushes.Black, _
                                  New XRect(pos(0), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("DOC", Arial8B, XBrushes.Black, _
                                   New XRect(pos(1), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Plan", Arial8B, XBrushes.Black, _
                                   New XRect(pos(2), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Term", Arial8B, XBrushes.Black, _
                                   New XRect(pos(3), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("PPT", Arial8B, XBrushes.Black, _
                                   New XRect(pos(4), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Mode", Arial8B, XBrushes.Black, _
                                   New XRect(pos(5), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Sum Assured", Arial8B, XBrushes.Black, _
                                   New XRect(pos(6), yp, 0, 0), XStringFormats.TopLeft)

        gfx.DrawString("FUP ", Arial8B, XBrushes.Black, _
                                   New XRect(pos(7), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Premium", Arial8B, XBrushes.Black, _
                                   New XRect(pos(8), yp, 0, 0), XStringFormats.TopLeft)

        ' The rules go 3 points above and 13 below the header text. With yp = 200 they fall at 197
        ' and 213, the data row is drawn at 220, and its closing rule lands at 233.
        gfx.DrawLine(thinpen, New XPoint(580, yp - 3), New XPoint(15, yp - 3))
        gfx.DrawLine(thinpen, New XPoint(580, yp + 13), New XPoint(15, yp + 13))
        yp = yp + 20
        ' One data row of literal values, aligned to the same pos columns as the header.
        gfx.DrawString("121212121", Arial8R, XBrushes.Black, _
                                  New XRect(pos(0), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("12/12/2000", Arial8R, XBrushes.Black, _
                                   New XRect(pos(1), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("815", Arial8R, XBrushes.Black, _
                                   New XRect(pos(2), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("12", Arial8R, XBrushes.Black, _
                                   New XRect(pos(3), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("12", Arial8R, XBrushes.Black, _
                                   New XRect(pos(4), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("Quarterly", Arial8R, XBrushes.Black, _
                                   New XRect(pos(5), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("5000000", Arial8R, XBrushes.Black, _
                                   New XRect(pos(6), yp, 0, 0), XStringFormats.TopLeft)

        gfx.DrawString("12/12/2015", Arial8R, XBrushes.Black, _
                                   New XRect(pos(7), yp, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString("50000", Arial8R, XBrushes.Black, _
                                   New XRect(pos(8), yp, 0, 0), XStringFormats.TopLeft)


        gfx.DrawLine(thinpen2, New XPoint(580, yp + 13), New XPoint(15, yp + 13))
        ' The width is reset to 1 so the footer rule at y 808, near the bottom of the 842-point A4
        ' page, matches the thinner rule.
        thinpen.Width = 1
        gfx.DrawLine(thinpen, New XPoint(580, 808), New XPoint(15, 808))

        gfx.DrawString("Disclaimer : The figures presented in this entire illustration are indicative and solely for the purpose of understanding the possible benefits from the", Arial7R, XBrushes.Black,
                       New XRect(20, 813, 0, 0), XStringFormats.TopLeft)
        ' The leading spaces indent the second disclaimer line so it continues under the first
        ' line's text rather than under "Disclaimer :".
        gfx.DrawString("                     proposed insurance. The benefits are not guaranteed and the actual results may depend on the future performance of the insurer.", Arial7R, XBrushes.Black,
                       New XRect(20, 820, 0, 0), XStringFormats.TopLeft)
    End Sub

    Private Sub TryPages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no agencies the combo is left unfilled.
        If CountAgency() = 0 Then

            Exit Sub
        Else
            Call FillAgeents(GDComboAgencyCode)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Emits one DrawString line per custom string, mirroring premiumDue's calls with the
        ' current box values; doubled quotes write literal quotes. For text "Dear Sir", code
        ' "10B", x 20 and y 150 the first line reads gfx.DrawString("Dear Sir", FS("10B"),
        ' XBrushes.Black, New XRect(20, 150, 0, 0), XStringFormats.TopLeft).
        RichTextBox1.Text = "gfx.DrawString(""" + txtSt1.Text + """, FS(""" + TextBox8.Text + """), XBrushes.Black, " + "New XRect(" + TextBox6.Text + ", " + TextBox7.Text + ", 0, 0), XStringFormats.TopLeft)" + vbCrLf +
                            "gfx.DrawString(""" + txtSt2.Text + """, FS(""" + TextBox9.Text + """), XBrushes.Black, " + "New XRect(" + TextBox11.Text + ", " + TextBox10.Text + ", 0, 0), XStringFormats.TopLeft)" + vbCrLf +
                            "gfx.DrawString(""" + txtSt3.Text + """, FS(""" + TextBox12.Text + """), XBrushes.Black, " + "New XRect(" + TextBox14.Text + ", " + TextBox13.Text + ", 0, 0), XStringFormats.TopLeft)" + vbCrLf +
                            "gfx.DrawString(""" + txtSt4.Text + """, FS(""" + TextBox15.Text + """), XBrushes.Black, " + "New XRect(" + TextBox17.Text + ", " + TextBox16.Text + ", 0, 0), XStringFormats.TopLeft)" + vbCrLf +
                          "gfx.DrawString(""" + txtSt5.Text + """, FS(""" + TextBox2.Text + """), XBrushes.Black, " + "New XRect(" + TextBox4.Text + ", " + TextBox3.Text + ", 0, 0), XStringFormats.TopLeft)"
    End Sub
End Class
