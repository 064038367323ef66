' Captures part of a web page from a browser control, turns it black and white and pastes it onto
' a template image saved as PolicyNumber.jpg in a per-agency folder. getdatafromimage2 then runs
' MODI OCR over that file and parses policy fields from fixed line positions. It writes a text
' summary, updates both grids and the database, and crops the image back to the pasted region.
' Both methods build the same path from the startup path, txtAgency.Text and PolicyNumber, so
' these must be set first, and SaveImage must have saved the image before OCR runs.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names both the image file and the summary text file, and is the key used to find matching
    ''' grid rows.
    ''' </summary>
    Public PolicyNumber As String
    ''' <summary>
    ''' Holds the full accumulated contents of errorFound.txt after a status "18" policy has been
    ''' appended.
    ''' </summary>
    Public ErrorText As String
    Friend WithEvents txtAgency As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' OCRs the saved policy image, parses its fields, and pushes them to the text file,
    ''' DataGridView1, DataGridView2 and the database. Afterwards it replaces the jpg with a 340x240
    ''' crop.
    ''' </summary>
    Private Sub getdatafromimage2()
        Dim flagEdit As Boolean

        Dim oDoc1 As New MODI.Document
        Dim img As Image
        Dim Bmp As Bitmap
        Dim Bmp1 As Bitmap
        Dim Lastpos As Integer

        Dim xPolName As String = Nothing
        Dim xDoB As String = Nothing
        Dim xAge As String = Nothing
        Dim xAddress As String = Nothing
        Dim xSlabDate As String = Nothing
        Dim xPolNo As String = Nothing
        Dim xPolPlan As String = Nothing
        Dim xPolTerm As String = Nothing
        Dim xPolPPT As String = Nothing
        Dim xPolDOC As String = Nothing
        Dim xPolSA As String = Nothing
        Dim xPolPremium As String = Nothing
        Dim xPolMode As String = Nothing
        Dim xPolFUP As String = Nothing
        Dim xPolBranch As String = Nothing
        Dim xPolStatus As String = Nothing


        Lastpos = 0
        img = Nothing
        Dim CP As String
        Dim ImgPath As String
        Dim Img1 As String
        Dim Txt As String
        Dim tTxt As String()
        Dim Selecttext As String = Nothing

        Dim fStream As FileStream
        Dim MyImage As MODI.Image
        Dim myLayout As MODI.Layout
        Dim st As String()
        Dim sw As StreamWriter
        Dim i As Integer

        CP = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg"
        Try
            ImgPath = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg"
            oDoc1.Create(ImgPath)
            oDoc1.OCR(MODI.MiLANGUAGES.miLANG_ENGLISH, True, True)

            MyImage = oDoc1.Images(0)
            myLayout = MyImage.Layout

            Selecttext = MyImage.Layout.Text

            Selecttext = MyImage.Layout.Text()
            ' Drops the "00000000 " run from the OCR text before it is split into lines.
            Selecttext = Replace(Selecttext, "00000000 ", "")
            st = Selecttext.Split(vbCrLf)

            ' Each field comes from a fixed line index, 0 through 9, so the OCR output must have
            ' at least ten lines. With fewer, the index throws, the Catch skips everything up to
            ' the end of the Try, and only the cropping below still runs.
            xPolNo = iPolNo(st(0))
            xPolName = iPolName(st(0))
            xPolDOC = iPolDOC(st(2))
            xPolSA = iPolSA(st(3))
            xPolPlan = iPolPlan(st(4))
            xPolTerm = iPolTerm(st(5))
            xPolPPT = iPolPPT(st(5))
            ' The term is never left shorter than the premium-paying term. For example, term "4"
            ' with PPT "12" becomes "12".
            If Val(xPolTerm) < Val(xPolPPT) Then
                xPolTerm = xPolPPT
            End If
            ' A single-digit term under 6 that differs from PPT gets a leading "1". For example,
            ' term "5" with PPT "3" becomes "15", while term "5" with PPT "5" stays "5".
            If Val(xPolTerm) < 6 And xPolTerm <> xPolPPT Then
                xPolTerm = "1" & xPolTerm
            End If
            xPolPremium = iPolPremium(st(6))
            xPolMode = iPolMode(st(6))
            xPolFUP = iPolFUP(st(7))
            xPolStatus = iPolStatus(st(8))
            xPolBranch = iPolBranch(st(9))

            Selecttext = "Name : " & xPolName & vbCrLf
            Selecttext = Selecttext & "Policy Number : " & xPolNo & vbCrLf
            Selecttext = Selecttext & "Date fo Commencement : " & xPolDOC & vbCrLf
            Selecttext = Selecttext & "Sum Assured : " & xPolSA & vbCrLf
            Selecttext = Selecttext & "Plan / Term /PPT : " & xPolPlan & "/" & xPolTerm & "/" & xPolPPT & vbCrLf
            Selecttext = Selecttext & "Premium : " & xPolPremium & vbCrLf
            Selecttext = Selecttext & "Mode : " & xPolMode & vbCrLf
            Selecttext = Selecttext & "FUP Date : " & xPolFUP & vbCrLf
            Selecttext = Selecttext & "Branch Code : " & xPolBranch & vbCrLf
            Selecttext = Selecttext & "Policy Code : " & xPolStatus & vbCrLf
            Selecttext = Selecttext & "Policy Name : " & st(7) & vbCrLf
            If xPolStatus = "18" Then
                If Not File.Exists(Application.StartupPath & "\errorFound.txt") Then ' if it doesn't exist already
                    Dim fs = File.Create(Application.StartupPath & "\errorFound.txt") ' create the file
                    fs.Close()
                End If
                Dim myString = ""
                Dim SourcePath As String = Application.StartupPath + "\errorFound.txt"
                Dim CurrentReader2 As StreamReader = New StreamReader(SourcePath)
                ' Re-adding vbNewLine after each ReadLine also ends the previous last entry, which
                ' was written without a trailing newline.
                Do While CurrentReader2.Peek <> -1
                    myString += CurrentReader2.ReadLine + vbNewLine
                Loop
                CurrentReader2.Close()
                ErrorText = myString + st(7)
                If IO.File.Exists(Application.StartupPath + "\errorFound.txt") = True Then
                    IO.File.Delete(Application.StartupPath + "\errorFound.txt")
                End If
                Dim Whatever23 As StreamWriter
                Dim pFile23 As New FileStream(Application.StartupPath + "\errorFound.txt", FileMode.CreateNew)
                Whatever23 = New StreamWriter(pFile23)
                Whatever23.Write(ErrorText)
                Whatever23.Close()

            End If


            ' Any earlier summary for this policy is removed because FileMode.CreateNew fails if
            ' the file exists.
            If IO.File.Exists(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".txt") = True Then
                IO.File.Delete(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".txt")
            End If


            fStream = New FileStream(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".txt", FileMode.CreateNew)
            sw = New StreamWriter(fStream)
            sw.Write(Selecttext)
            sw.Close()

            ' Every row whose column 1 equals PolicyNumber is updated, so duplicate rows are all
            ' overwritten. The plan is taken from grid column 6 rather than from the OCR result.
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(1).Value = PolicyNumber Then
                    DataGridView1.Rows(i).Cells(2).Value = xPolName
                    Dim XDOC As String = DataGridView1.Rows(i).Cells(3).Value
                    xPolPlan = DataGridView1.Rows(i).Cells(6).Value

                    Dim MaturityTerm As String = xPolTerm
                    ' Plans "149" and "815" mature after the premium-paying term instead of the
                    ' policy term.
                    If xPolPlan = "149" Or xPolPlan = "815" Then
                        MaturityTerm = xPolPPT
                    End If
                    ' XDOC is expected as a ten-character date with the year at positions 7 to 10,
                    ' and the first six characters are kept as is. For example, "15/06/2010" with
                    ' a maturity term of "20" gives "15/06/2030". A non-numeric year or term
                    ' throws inside the Try.
                    Dim u As String = Mid(XDOC, 1, 6) & Convert.ToString(Convert.ToInt32(Mid(XDOC, 7, 4)) + Convert.ToInt32(MaturityTerm))
                    DataGridView1.Rows(i).Cells(4).Value = u
                    DataGridView1.Rows(i).Cells(7).Value = xPolTerm
                    DataGridView1.Rows(i).Cells(8).Value = xPolPPT
                    DataGridView1.Rows(i).Cells(9).Value = xPolPremium
                    DataGridView1.Rows(i).Cells(11).Value = xPolFUP
                    DataGridView1.Rows(i).Cells(12).Value = xPolStatus
                    DataUpdateInDataBase(PolicyNumber, xPolName, u, xPolTerm, xPolPPT, xPolPremium, xPolFUP, xPolStatus, xPolBranch, xPolDOC, xPolMode, xPolSA)

                    DataGriedV2_UpdateOld(PolicyNumber, xPolName, u, xPolTerm, xPolPPT, xPolPremium, xPolFUP, xPolStatus)
                    ' The red name marks rows filled by OCR, and the grid scrolls to the last
                    ' matching row.
                    DataGridView1.Rows(i).Cells(2).Style.ForeColor = Color.Red
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                End If
            Next
        Catch ex As Exception

        End Try

        ' The MODI document is closed without saving before the jpg is reopened and overwritten
        ' below.
        oDoc1.Close(False)
        System.Threading.Thread.Sleep(1000)
        Img1 = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg"
        Bmp = New Bitmap(Img1)
        Bmp1 = New Bitmap(340, 240)
        Using g As Graphics = Graphics.FromImage(Bmp1)
            ' Copies source pixels x 70 to 410, y 0 to 240 into a 340x240 bitmap. This is the same
            ' area where SaveImage pasted the black-and-white capture, so the saved jpg ends up
            ' holding just that capture.
            Dim rec As New Rectangle(70, 0, 340, 240)
            Dim rec3 As New Rectangle(0, 0, 340, 240)
            g.DrawImage(Bmp, rec3, rec, GraphicsUnit.Pixel)
        End Using
        ' A Bitmap built from a file keeps that file open, so it is disposed before the jpg is
        ' deleted and saved again.
        Bmp.Dispose()


        If Not Directory.Exists(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")") Then
            Directory.CreateDirectory(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")")
        End If

        If IO.File.Exists(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg") = True Then
            IO.File.Delete(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg")
        End If
        Bmp1.Save(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg", ImageFormat.Jpeg)
        Bmp1.Dispose()
        Bmp1 = Nothing
    End Sub

    ''' <summary>
    ''' Copies the OCR values into every DataGridView2 row with a matching policy number, using that
    ''' grid's own column layout. The premium goes into both column 12 and column 13.
    ''' </summary>
    Private Sub DataGriedV2_UpdateOld(ByVal PolNo As String, ByVal xPolName As String, ByVal xDOM As String, ByVal xPolTerm As String, ByVal xPolPPT As String, ByVal xPolPremium As String, ByVal xPolFUP As String, ByVal xPolStatus As String)
        Dim i As Integer
        For i = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(i).Cells(1).Value = PolNo Then
                DataGridView2.Rows(i).Cells(3).Value = xPolName
                DataGridView2.Rows(i).Cells(5).Value = xDOM
                DataGridView2.Rows(i).Cells(9).Value = xPolTerm
                DataGridView2.Rows(i).Cells(10).Value = xPolPPT
                DataGridView2.Rows(i).Cells(12).Value = xPolPremium
                DataGridView2.Rows(i).Cells(13).Value = xPolPremium
                DataGridView2.Rows(i).Cells(6).Value = xPolFUP
                DataGridView2.Rows(i).Cells(17).Value = xPolStatus
            End If
        Next
    End Sub

    ''' <summary>
    ''' Renders the whole page in WebBrowser1, crops a 340x240 region, thresholds it to pure black
    ''' and white, and draws it at x 70 onto a copy of PictureBox3's image. The result is saved as
    ''' the policy jpg that getdatafromimage2 reads.
    ''' </summary>
    Private Sub SaveImage()
        If (WebBrowser1.Document Is Nothing) Then
            Return
        End If
        Dim Bmp1 As Bitmap
        Dim ClientPanel As Bitmap
        Dim BlackWhite As Bitmap
        Dim BlackWhite1 As Bitmap
        Dim mBright As System.Drawing.Color
        Dim bright As Integer
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
        Dim Bmp As Bitmap
        Dim Bmp2 As Bitmap
        Dim Cwidth = WebBrowser1.Size.Width
        Dim cHeight = WebBrowser1.Size.Height
        Try
            Dim cActualHeight = WebBrowser1.Document.Body.ScrollRectangle.Height
            Dim cActualWidth = WebBrowser1.Document.Body.ScrollRectangle.Width
            ' The browser is temporarily enlarged to the full scroll size of the page so
            ' DrawToBitmap captures all of it. The Finally block restores the original size even
            ' if capture fails.
            WebBrowser1.Size = New Size(cActualWidth, cActualHeight)

            ClientPanel = New Bitmap(cActualWidth, cActualHeight)
            WebBrowser1.DrawToBitmap(ClientPanel, New Rectangle(0, 0, ClientPanel.Width, ClientPanel.Height))
            Dim path As String = Application.StartupPath

            Dim pc As New PictureBox
            Bmp1 = New Bitmap(ClientPanel)
            Bmp = New Bitmap(340, 240)
            Using gr As Graphics = Graphics.FromImage(Bmp)
                ' Takes the 340x240 area starting 160 pixels right and 18 down from the page's
                ' top-left corner.
                Dim rec As New Rectangle(160, 18, 340, 240)
                Dim rec3 As New Rectangle(0, 0, 340, 240)
                gr.DrawImage(Bmp1, rec3, rec, GraphicsUnit.Pixel)
            End Using
            BlackWhite = New Bitmap(Bmp)
            For i = 0 To BlackWhite.Width - 1
                For j = 0 To BlackWhite.Height - 1
                    mBright = BlackWhite.GetPixel(i, j)
                    r = mBright.R
                    g = mBright.G
                    b = mBright.B
                    ' The R, G and B sum is divided by 8 and rounded to an Integer, and anything
                    ' below 64 becomes black. For example, grey 160,160,160 sums to 480, giving
                    ' 60, so it turns black. Grey 170,170,170 sums to 510, giving 63.75, which
                    ' rounds to 64, so it turns white.
                    bright = (r + g + b) / 8
                    If bright < 64 Then
                        BlackWhite.SetPixel(i, j, System.Drawing.Color.Black)
                        BlackWhite.SetPixel(i, j, System.Drawing.Color.Black)
                    Else
                        BlackWhite.SetPixel(i, j, System.Drawing.Color.White)
                        BlackWhite.SetPixel(i, j, System.Drawing.Color.White)
                    End If
                Next
            Next
            BlackWhite1 = New Bitmap(BlackWhite)

            ' The capture is drawn onto a copy of PictureBox3.Image at x 70, y 0, which is the
            ' offset getdatafromimage2 later crops from. PictureBox3 must already hold an image.
            Bmp2 = New Bitmap(PictureBox3.Image)
            Using gr As Graphics = Graphics.FromImage(Bmp2)
                Dim rec3 As New Rectangle(0, 0, 340, 240)
                Dim rec As New Rectangle(70, 0, 340, 240)
                gr.DrawImage(BlackWhite1, rec, rec3, GraphicsUnit.Pixel)
            End Using

            If Not Directory.Exists(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")") Then
                Directory.CreateDirectory(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")")
            End If

            ' Deleting first lets Save write a fresh file at the same path.
            If IO.File.Exists(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg") = True Then
                IO.File.Delete(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg")
            End If
            Bmp2.Save(Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\" & PolicyNumber & ".jpg", ImageFormat.Jpeg)
            Bmp2.Dispose()
            Bmp2 = Nothing
            BlackWhite1.Dispose()
            BlackWhite.Dispose()
            Bmp.Dispose()
            Bmp1.Dispose()
            ClientPanel.Dispose()

        Catch ex As Exception
            ' Any failure in capture, conversion or saving is shown in a message box, and no jpg
            ' is written in that case.
            Dim exceptionText As String = ex.Message
            MessageBox.Show(exceptionText, "Exception", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
        Finally
            WebBrowser1.Size = New Size(Cwidth, cHeight)
        End Try
    End Sub
    ''' <summary>
    ''' Cancels new-window requests from WebBrowser1 and WebBrowser5, so no separate browser window
    ''' is opened.
    ''' </summary>
    Private Sub WebBrowser1_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow, WebBrowser5.NewWindow
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Does the same for WebBrowser2.
    ''' </summary>
    Private Sub WebBrowser2_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebBrowser2.NewWindow
        e.Cancel = True
    End Sub
End Class
