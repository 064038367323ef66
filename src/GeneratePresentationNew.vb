' Builds the cover page for a mixed-plan presentation and shows it as a PDF. CoverimagMulti layers
' a background and a banner onto a 735x917 canvas and stores the result in PicCover. The generate
' button then starts from PicCover.Image and adds the plan name, client name, logo and agency
' contact lines, which are looked up by agency code. It saves that bitmap as a JPEG, rewrites
' mixplans.pdf and loads it into the embedded viewer. PicCover.Image and logos.Image must both
' hold images before the button is clicked. IC formats digit strings with comma grouping.
Imports System.Data.OleDb
Imports System.Drawing.Bitmap

Imports System.Drawing.Text
Imports System.IO
Imports System.Drawing.Imaging
Public Class GeneratePresentationNew

    Public PathSt As String = ""


    Private Sub GeneratePresentationNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the 1000-pixel-wide panel, so a 1400-pixel form puts it at x = 200.
        Panel1.Location = New Point((Me.Width - 1000) / 2, 0)
        Panel1.Height = Me.Height - 75
        AxAcroPDF1.Height = Panel1.Height - 40
        RadioButton1.Checked = True
        NewPlanName.Visible = True
        ' The logo loaded here is later drawn onto the cover, so the first name returned by
        ' Common.GetImage() must exist under Images\Cover\Perfect.
        logos.ImageLocation = Application.StartupPath & "\Images\Cover\Perfect\" & Common.GetImage()(0)
    End Sub
    Private Sub logos_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles logos.LoadCompleted

    End Sub

   

   
    ''' <summary>
    ''' The banner is drawn at (70,155) at 617x218, so it covers x 70–687 and y 155–373 of the
    ''' cover. Any part of the source images that is transparent or missing shows the YellowGreen
    ''' fill underneath.
    ''' </summary>
    Private Sub CoverimagMulti()
        LblPlanType.Text = "Mix"
        Dim b As New Bitmap(735, 917)
        Dim h As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(b)
        h.Clear(Color.YellowGreen)
        Dim borderPen As System.Drawing.Pen = New Pen(Color.Black, 2)
        Dim SOLIDPEN As System.Drawing.Pen = New Pen(Color.Yellow, 17)

        Dim bmp2 As New Bitmap(735, 917)
        Dim g2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp2)
        Try

            Dim srcRect As New Rectangle(0, 0, 735, 917)
            Dim destRect As New Rectangle(0, 0, 735, 917)
            ' With a pixel source rectangle, only the top-left 735x917 pixels of the source are
            ' copied, so a wider or taller image is cropped rather than scaled.
            g2.DrawImage(images.PicCoverPage2.Image, destRect, srcRect, GraphicsUnit.Pixel)
        Finally
            If Not g2 Is Nothing Then
                g2.Dispose()
            End If
        End Try
        h.DrawImage(bmp2, 0, 0, 735, 917)
        Dim bmp As New Bitmap(617, 218)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)


        Try
            Dim srcRect As New Rectangle(0, 0, 617, 218)
            Dim destRect As New Rectangle(0, 0, 617, 218)
            g.DrawImage(images.PicMix6.Image, destRect, srcRect, GraphicsUnit.Pixel)
        Finally
            If Not g Is Nothing Then
                g.Dispose()
            End If
        End Try
        h.DrawImage(bmp, 70, 155, 617, 218)
        PicCover.Image = b


    End Sub
    Private Sub showprentationInMultiWeb()

        Dim conn As New OleDb.OleDbConnection(u.strConnAgent)
        Dim command As OleDb.OleDbDataAdapter
        Dim ds As New DataSet

        Dim dt As New DataTable
        ' The four address columns are joined with commas into one Address column. The single ? is
        ' bound by position to the agency code typed in the combo box.
        command = New OleDb.OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conn)
        command.SelectCommand.Parameters.AddWithValue("?", GDComboAgencyCode.Text)

        command.Fill(ds, "AgencyDetails")
        dt = ds.Tables("AgencyDetails")


        Dim k = dt.Rows.Count
        Dim AName As String = "Example Advisors"
        Dim ARelation As String = "S.I.A."
        Dim AAdd As String = "Sample City-100001"
        Dim AMob As String = "0000000000"
        Dim AMail As String = "sales@vendor.example"
        ' If no agency matches, the default contact lines above are printed. If several rows
        ' match, only the first is used.
        If k > 0 Then
            AName = dt.Rows(0).Item(0).ToString
            ARelation = dt.Rows(0).Item(1).ToString
            AAdd = dt.Rows(0).Item(2).ToString

            AMob = dt.Rows(0).Item(3).ToString
            AMail = dt.Rows(0).Item(4).ToString

        End If

        Dim bmp As New Bitmap(735, 917)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        g.Clear(Color.YellowGreen)
        Dim borderPen As System.Drawing.Pen = New Pen(Color.Black, 2)
        Dim SOLIDPEN As System.Drawing.Pen = New Pen(Color.Yellow, 17)

        Dim bmp2 As New Bitmap(735, 917)
        Dim g2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp2)
        Try

            Dim srcRect As New Rectangle(0, 0, 735, 917)
            Dim destRect As New Rectangle(0, 0, 735, 917)
            ' PicCover.Image is copied as the base layer, so CoverimagMulti or another source must
            ' have set it first.
            g2.DrawImage(PicCover.Image, destRect, srcRect, GraphicsUnit.Pixel)

        Finally
            If Not g2 Is Nothing Then
                g2.Dispose()
            End If
        End Try
        g.DrawImage(bmp2, 0, 0, 735, 917)

        ' Drawing the name in light gray and then in dark red 3 pixels up and to the left leaves a
        ' drop shadow below and to the right.
        DrawArialText(g, NewPlanName.Text, 17, FontStyle.Bold, Brushes.LightGray, New PointF(230, 450))
        DrawArialText(g, NewPlanName.Text, 17, FontStyle.Bold, Brushes.DarkRed, New PointF(227, 447))

        DrawArialText(g, Namelbl.Text, 12, FontStyle.Bold, Brushes.Black, New PointF(250, 620))

        ' The client name is also stored in Common.saveFileName, where other code can read it
        ' after this method runs.
        Common.saveFileName = Namelbl.Text
        ' The logo is scaled into 130x75 at (18,820), so it ends at x 148. The agency lines at x
        ' 150 therefore start just to its right.
        g.DrawImage(logos.Image, 18, 820, 130, 75)
        DrawArialText(g, "PREPARED BY :", 10, FontStyle.Bold, Brushes.Black, New PointF(290, 805))



        DrawArialText(g, AName, 9, FontStyle.Bold, Brushes.Black, New PointF(150, 820))
        DrawArialText(g, ARelation, 7, FontStyle.Bold, Brushes.Black, New PointF(150, 835))
        DrawArialText(g, AAdd, 7, FontStyle.Regular, Brushes.Black, New PointF(150, 855))
        DrawArialText(g, AMob, 7, FontStyle.Regular, Brushes.Black, New PointF(150, 870))

        DrawArialText(g, AMail, 7, FontStyle.Regular, Brushes.Black, New PointF(150, 885))
        g.Dispose()
        borderPen.Dispose()
        SOLIDPEN.Dispose()

        ' The JPEG has a fixed name in the startup folder and is overwritten on every run.
        bmp.Save(Application.StartupPath + "\" + "ImageName.jpg", Imaging.ImageFormat.Jpeg)
        PicPDF.Image = bmp
        ' The viewer is pointed at "none" first so that it lets go of the old PDF before the file
        ' is deleted. Otherwise the delete can fail while the file is in use.
        If IO.File.Exists(Application.StartupPath & "/ECircular/mixplans.pdf") = True Then
            AxAcroPDF1.LoadFile("none")
            IO.File.Delete(Application.StartupPath & "/ECircular/mixplans.pdf")
            Pdfpages.NewSelfMixPlans.Save(Application.StartupPath & "/ECircular/mixplans.pdf")
        Else

            Pdfpages.NewSelfMixPlans.Save(Application.StartupPath & "/ECircular/mixplans.pdf")

        End If

        AxAcroPDF1.src = Application.StartupPath & "/ECircular/mixplans.pdf"

        Pdfpages.NewSelfMixPlans.Save(Application.StartupPath & "/ECircular/mixplans.pdf")


    End Sub
    ''' <summary>
    ''' Groups digits by character count: the last three stay together and every two before them
    ''' take a comma. For example, "1234567" becomes "12,34,567". Input of up to 3 characters comes
    ''' back unchanged, and input longer than 12 characters comes back as "".
    ''' </summary>
    Private Function IC(ByVal amount As String)

        Dim m As String = ""

        If amount.Length = 0 Then
            m = amount

        End If
        If amount.Length = 1 Then
            m = amount

        End If
        If amount.Length = 2 Then

            m = amount


        End If
        If amount.Length = 3 Then
            m = amount


        End If


        If amount.Length = 4 Then

            m = Mid(amount, 1, 1) & "," & Mid(amount, 2, 3)

        End If
        If amount.Length = 5 Then

            m = Mid(amount, 1, 2) & "," & Mid(amount, 3, 3)

        End If
        ' Six digits split as 1-2-3, so "123456" becomes "1,23,456".
        If amount.Length = 6 Then

            m = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 3)

        End If

        If amount.Length = 7 Then

            m = Mid(amount, 1, 2) & "," & Mid(amount, 3, 2) & "," & Mid(amount, 5, 3)

        End If
        If amount.Length = 8 Then

            m = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 2) & "," & Mid(amount, 6, 3)

        End If
        If amount.Length = 9 Then

            m = Mid(amount, 1, 2) & "," & Mid(amount, 3, 2) & "," & Mid(amount, 5, 2) & "," & Mid(amount, 7, 3)

        End If
        If amount.Length = 10 Then

            m = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 2) & "," & Mid(amount, 6, 2) & "," & Mid(amount, 8, 3)

        End If
        If amount.Length = 11 Then

            m = Mid(amount, 1, 2) & "," & Mid(amount, 3, 2) & "," & Mid(amount, 5, 2) & "," & Mid(amount, 7, 2) & "," & Mid(amount, 9, 3)

        End If
        If amount.Length = 12 Then

            m = Mid(amount, 1, 1) & "," & Mid(amount, 2, 2) & "," & Mid(amount, 4, 2) & "," & Mid(amount, 6, 2) & "," & Mid(amount, 8, 2) & "," & Mid(amount, 10, 3)

        End If
        Return m

    End Function

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        showprentationInMultiWeb()
    End Sub
    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click

        ' The plan type is set on the GeneratePresentation form before CoverImage is shown.
        GeneratePresentation.LblPlanType.Text = "Mix"
        CoverImage.Show()

    End Sub

    Private Sub btnCompose_Click(sender As System.Object, e As System.EventArgs) Handles btnCompose.Click
        ' Copies the client name into m.Name before the multi-plan pages are composed.
        m.Name = Namelbl.Text
        Pdfpages.NewMultiPlans()
    End Sub

    Private Sub DrawArialText(ByVal g As Graphics, ByVal s As String, ByVal size As Single, ByVal style As FontStyle, ByVal brush As Brush, ByVal pt As PointF)
        ' Each call creates its own Arial font, and Using disposes it as soon as the string is
        ' drawn.
        Using f As New Font("Arial", size, style)
            g.DrawString(s, f, brush, pt)
        End Using
    End Sub

    Private Sub logos_Click(sender As Object, e As EventArgs) Handles logos.Click

    End Sub
End Class
