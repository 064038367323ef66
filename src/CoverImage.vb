''' <summary>
''' Builds a 735 by 917 cover picture in PictureBox1 by layering a background image with a 617 by
''' 218 inset, both taken from pictures on the images form, and lets the user page through insets
''' and backgrounds before handing the result back. Load reads the plan type from
''' GeneratePresentation, sets the upper bound for that type and draws the first inset. Button1 and
''' Button2 step countImage forward and back. They stay within the current type's pictures, or, with
''' CheckBox1 ticked, move through one combined list of 47. Button4 cycles the background around the
''' last inset, and Button3 passes the finished picture to both presentation forms.
''' </summary>
Public Class CoverImage
    ''' <summary>
    ''' Position of the inset being shown, counted from 1. It starts at 0 so that the increment in
    ''' Load lands on 1. It ranges from 1 to countClick in per-type mode and from 1 to 47 in
    ''' combined mode.
    ''' </summary>
    Dim countImage As Integer = 0
    ''' <summary>
    ''' Last valid inset index for the current plan type, set in Load. It stays 1 when the type text
    ''' matches none of the six known values, and then no per-type inset is ever drawn.
    ''' </summary>
    Dim countClick As Integer = 1
    ''' <summary>
    ''' Position in Button4's background cycle. Button4 wraps it back to 1 after the last background
    ''' for the current type.
    ''' </summary>
    Dim countClick1 As Integer = 1
    ''' <summary>
    ''' Moves to the next inset. In per-type mode the index stops at countClick rather than
    ''' wrapping, so a click on the last picture just redraws it. With CheckBox1 ticked, Allimage2
    ''' does the step over the combined list instead.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not CheckBox1.Checked = True Then
            ' The empty Then branch is the upper clamp: for Money countClick is 5, so from 5 the
            ' index stays at 5.
            If countImage = countClick Then
            Else
                countImage = countImage + 1
            End If
            ' Dispatches on the type read in Load. Each routine maps countImage to one picture on
            ' the images form.
            If Types = "Child" Then
                ChildrenPlans()
            ElseIf Types = "Endow" Then
                EndowmentsPlan()
            ElseIf Types = "Money" Then
                MoneyPlan()
            ElseIf Types = "Term" Then
                TermPlan()
            ElseIf Types = "Whole" Then
                WholePlan()
            ElseIf Types = "Mix" Then
                MixPlan()
            End If
        Else
            Allimage2()
        End If

    End Sub
    ''' <summary>
    ''' Plan type text copied from GeneratePresentation.LblPlanType in Load. Only Child, Endow,
    ''' Money, Term, Whole and Mix select a picture set.
    ''' </summary>
    Dim Types As String
    ''' <summary>
    ''' Moves to the previous inset, clamping at 1 in per-type mode. With CheckBox1 ticked,
    ''' Allimage1 does the step and clamp over the combined list instead.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not CheckBox1.Checked = True Then
            If countImage = 1 Then
            Else
                countImage = countImage - 1
            End If

            If Types = "Child" Then
                ChildrenPlans()
            ElseIf Types = "Endow" Then
                EndowmentsPlan()
            ElseIf Types = "Money" Then
                MoneyPlan()
            ElseIf Types = "Term" Then
                TermPlan()
            ElseIf Types = "Whole" Then
                WholePlan()
            ElseIf Types = "Mix" Then
                MixPlan()
            End If
        Else
            Allimage1()
        End If
    End Sub
    ''' <summary>
    ''' Maps countImage 1 to 15 onto the fifteen Endow pictures, matching the countClick of 15 set
    ''' in Load. Any other value draws nothing and leaves the current cover as it is.
    ''' </summary>
    Private Sub EndowmentsPlan()
        If countImage = 1 Then
            showimage(My.Forms.images.PicEndo1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicEndo2.Image)
        ElseIf countImage = 3 Then
            showimage(My.Forms.images.PicEndo3.Image)
        ElseIf countImage = 4 Then
            showimage(My.Forms.images.PicEndo4.Image)
        ElseIf countImage = 5 Then
            showimage(My.Forms.images.PicEndo5.Image)
        ElseIf countImage = 6 Then
            showimage(My.Forms.images.PicEndo6.Image)
        ElseIf countImage = 7 Then
            showimage(My.Forms.images.PicEndo7.Image)
        ElseIf countImage = 8 Then
            showimage(My.Forms.images.PicEndo8.Image)
        ElseIf countImage = 9 Then
            showimage(My.Forms.images.PicEndo9.Image)
        ElseIf countImage = 10 Then
            showimage(My.Forms.images.PicEndo10.Image)
        ElseIf countImage = 11 Then
            showimage(My.Forms.images.PicEndo11.Image)
        ElseIf countImage = 12 Then
            showimage(My.Forms.images.PicEndo12.Image)
        ElseIf countImage = 13 Then
            showimage(My.Forms.images.PicEndo13.Image)
        ElseIf countImage = 14 Then
            showimage(My.Forms.images.PicEndo14.Image)
        ElseIf countImage = 15 Then
            showimage(My.Forms.images.PicEndo15.Image)
        End If
    End Sub
    ''' <summary>
    ''' Five pictures, matching the countClick of 5 that Load sets for Money.
    ''' </summary>
    Private Sub MoneyPlan()
        If countImage = 1 Then
            showimage(My.Forms.images.PicMoney1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicMoney2.Image)
        ElseIf countImage = 3 Then
            showimage(My.Forms.images.PicMoney3.Image)
        ElseIf countImage = 4 Then
            showimage(My.Forms.images.PicMoney4.Image)
        ElseIf countImage = 5 Then
            showimage(My.Forms.images.PicMoney5.Image)
        End If
    End Sub
    ''' <summary>
    ''' Two pictures, matching the countClick of 2 for Term.
    ''' </summary>
    Private Sub TermPlan()
        If countImage = 1 Then
            showimage(My.Forms.images.PicTerm1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicTerm2.Image)
        End If
    End Sub
    ''' <summary>
    ''' Two pictures, matching the countClick of 2 for Whole.
    ''' </summary>
    Private Sub WholePlan()
        If countImage = 1 Then
            showimage(My.Forms.images.PicWhole1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicWhole2.Image)
        End If
    End Sub
    ''' <summary>
    ''' Ten pictures for Child, matching the countClick of 10.
    ''' </summary>
    Private Sub ChildrenPlans()
        If countImage = 1 Then
            showimage(My.Forms.images.PicChil1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicChil2.Image)
        ElseIf countImage = 3 Then
            showimage(My.Forms.images.PicChil3.Image)
        ElseIf countImage = 4 Then
            showimage(My.Forms.images.PicChil4.Image)
        ElseIf countImage = 5 Then
            showimage(My.Forms.images.PicChil5.Image)
        ElseIf countImage = 6 Then
            showimage(My.Forms.images.PicChil6.Image)
        ElseIf countImage = 7 Then
            showimage(My.Forms.images.PicChil7.Image)
        ElseIf countImage = 8 Then
            showimage(My.Forms.images.PicChil8.Image)
        ElseIf countImage = 9 Then
            showimage(My.Forms.images.PicChil9.Image)
        ElseIf countImage = 10 Then
            showimage(My.Forms.images.PicChil10.Image)
        End If
    End Sub
    ''' <summary>
    ''' Thirteen pictures for Mix, matching the countClick of 13. The size of each per-type routine
    ''' and its value in Load have to change together, or the clamp will stop early or step onto
    ''' indexes that draw nothing.
    ''' </summary>
    Private Sub MixPlan()
        If countImage = 1 Then
            showimage(My.Forms.images.PicMix1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicMix2.Image)
        ElseIf countImage = 3 Then
            showimage(My.Forms.images.PicMix3.Image)
        ElseIf countImage = 4 Then
            showimage(My.Forms.images.PicMix4.Image)
        ElseIf countImage = 5 Then
            showimage(My.Forms.images.PicMix5.Image)
        ElseIf countImage = 6 Then
            showimage(My.Forms.images.PicMix6.Image)
        ElseIf countImage = 7 Then
            showimage(My.Forms.images.PicMix7.Image)
        ElseIf countImage = 8 Then
            showimage(My.Forms.images.PicMix8.Image)
        ElseIf countImage = 9 Then
            showimage(My.Forms.images.PicMix9.Image)
        ElseIf countImage = 10 Then
            showimage(My.Forms.images.PicMix10.Image)
        ElseIf countImage = 11 Then
            showimage(My.Forms.images.PicMix11.Image)
        ElseIf countImage = 12 Then
            showimage(My.Forms.images.PicMix12.Image)
        ElseIf countImage = 13 Then
            showimage(My.Forms.images.PicMix13.Image)
        End If
    End Sub
    ''' <summary>
    ''' Renders a full cover with A as the inset. It also stores A in PicSmoll so that
    ''' showimageMains can later rebuild the cover around the same inset with a different
    ''' background.
    ''' </summary>
    Private Sub showimage(ByVal A As Image)
        ' The canvas is 735 by 917. The YellowGreen fill only shows where the background image
        ' does not cover that whole area.
        Dim bm As New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.YellowGreen)
        Dim borderPen As New Pen(Color.Black, 2)
        Dim insidePen As New Pen(Color.Yellow, 17)
        Dim imgJPEG As New Bitmap(735, 917)
        Dim g0 As Graphics = Graphics.FromImage(imgJPEG)
        Try

            ' Source and destination rectangles are the same size in pixel units, so the
            ' background is copied 1:1 without scaling. A larger image is cropped to its top-left
            ' 735 by 917 region.
            Dim destRect As New Rectangle(0, 0, 735, 917)
            Dim srcRect As New Rectangle(0, 0, 735, 917)
            ' The background depends on m.SCType: the value N gives PicMain, and any other value
            ' gives PicCoverPage2.
            If m.SCType = "N" Then
                g0.DrawImage(My.Forms.images.PicMain.Image, destRect, srcRect, GraphicsUnit.Pixel)
            Else
                g0.DrawImage(My.Forms.images.PicCoverPage2.Image, destRect, srcRect, GraphicsUnit.Pixel)
            End If

        Finally
            ' Disposing in Finally releases this Graphics even when DrawImage throws.
            If (Not (g0) Is Nothing) Then
                g0.Dispose()
            End If

        End Try
        g.DrawImage(imgJPEG, 0, 0, 735, 917)

        ' PicSmoll keeps the current inset, and showimageMains reads it back. This assignment must
        ' therefore happen before any Button4 click.
        PicSmoll.Image = A
        Dim imgJPEG1 As New Bitmap(617, 218)
        Dim g1 As Graphics = Graphics.FromImage(imgJPEG1)
        Try

            ' The inset is also copied 1:1, taking only the top-left 617 by 218 pixels of A.
            Dim destRect As New Rectangle(0, 0, 617, 218)
            Dim srcRect As New Rectangle(0, 0, 617, 218)
            g1.DrawImage(A, destRect, srcRect, GraphicsUnit.Pixel)

        Finally
            If (Not (g1) Is Nothing) Then
                g1.Dispose()
            End If

        End Try

        ' Placed at x 70, y 155, the inset spans x 70 to 687 and y 155 to 373. That leaves 48
        ' pixels to the right edge of the 735-wide canvas.
        g.DrawImage(imgJPEG1, 70, 155, 617, 218)
        g.Dispose()
        borderPen.Dispose()
        insidePen.Dispose()
        imgJPEG.Dispose()
        imgJPEG1.Dispose()

        ' The old cover is disposed only after PictureBox1 points at the new bitmap, so the
        ' control is never left holding a disposed image.
        Dim oldCover As Image = PictureBox1.Image
        PictureBox1.Image = bm
        If oldCover IsNot Nothing Then oldCover.Dispose()
    End Sub
    ''' <summary>
    ''' Sets the type and its bound, advances countImage and draws the first inset. On a fresh form
    ''' countImage is 0 and countClick is at least 1, so the increment happens. For example, Term
    ''' gives countClick 2 and countImage 1, which shows PicTerm1.
    ''' </summary>
    Private Sub CoverImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Types = GeneratePresentation.LblPlanType.Text
        If Types = "Child" Then
            countClick = 10
        ElseIf Types = "Endow" Then
            countClick = 15
        ElseIf Types = "Money" Then
            countClick = 5
        ElseIf Types = "Term" Then
            countClick = 2
        ElseIf Types = "Whole" Then
            countClick = 2
        ElseIf Types = "Mix" Then
            countClick = 13
        End If
        If countImage = countClick Then
        Else
            countImage = countImage + 1
        End If
        If Types = "Child" Then
            ChildrenPlans()
        ElseIf Types = "Endow" Then
            EndowmentsPlan()
        ElseIf Types = "Money" Then
            MoneyPlan()
        ElseIf Types = "Term" Then
            TermPlan()
        ElseIf Types = "Whole" Then
            WholePlan()
        ElseIf Types = "Mix" Then
            MixPlan()
        End If
    End Sub

    ''' <summary>
    ''' Hands the same bitmap object to the PicCover boxes on both presentation forms, then closes.
    ''' No copy is made, so both forms show the one image.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GeneratePresentation.PicCover.Image = PictureBox1.Image
        GeneratePresentationNew.PicCover.Image = PictureBox1.Image
        Me.Close()
    End Sub
    ''' <summary>
    ''' Steps back through the combined list of 47 insets, stopping at 1. The order is Child 1-10,
    ''' Whole 11-12, Term 13-14, Money 15-19, Endow 20-34 and Mix 35-47. For example, index 22 shows
    ''' PicEndo3, since 22 minus 19 is 3.
    ''' </summary>
    Private Sub Allimage1()
        If countImage = 1 Then
        Else
            countImage = countImage - 1
        End If
        If countImage = 1 Then
            showimage(My.Forms.images.PicChil1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicChil2.Image)
        ElseIf countImage = 3 Then
            showimage(My.Forms.images.PicChil3.Image)
        ElseIf countImage = 4 Then
            showimage(My.Forms.images.PicChil4.Image)
        ElseIf countImage = 5 Then
            showimage(My.Forms.images.PicChil5.Image)
        ElseIf countImage = 6 Then
            showimage(My.Forms.images.PicChil6.Image)
        ElseIf countImage = 7 Then
            showimage(My.Forms.images.PicChil7.Image)
        ElseIf countImage = 8 Then
            showimage(My.Forms.images.PicChil8.Image)
        ElseIf countImage = 9 Then
            showimage(My.Forms.images.PicChil9.Image)
        ElseIf countImage = 10 Then
            showimage(My.Forms.images.PicChil10.Image)

        ElseIf countImage = 11 Then
            showimage(My.Forms.images.PicWhole1.Image)
        ElseIf countImage = 12 Then
            showimage(My.Forms.images.PicWhole2.Image)


        ElseIf countImage = 13 Then
            showimage(My.Forms.images.PicTerm1.Image)
        ElseIf countImage = 14 Then
            showimage(My.Forms.images.PicTerm2.Image)

        ElseIf countImage = 15 Then
            showimage(My.Forms.images.PicMoney1.Image)
        ElseIf countImage = 16 Then
            showimage(My.Forms.images.PicMoney2.Image)
        ElseIf countImage = 17 Then
            showimage(My.Forms.images.PicMoney3.Image)
        ElseIf countImage = 18 Then
            showimage(My.Forms.images.PicMoney4.Image)
        ElseIf countImage = 19 Then
            showimage(My.Forms.images.PicMoney5.Image)

        ElseIf countImage = 20 Then
            showimage(My.Forms.images.PicEndo1.Image)
        ElseIf countImage = 21 Then
            showimage(My.Forms.images.PicEndo2.Image)
        ElseIf countImage = 22 Then
            showimage(My.Forms.images.PicEndo3.Image)
        ElseIf countImage = 23 Then
            showimage(My.Forms.images.PicEndo4.Image)
        ElseIf countImage = 24 Then
            showimage(My.Forms.images.PicEndo5.Image)
        ElseIf countImage = 25 Then
            showimage(My.Forms.images.PicEndo6.Image)
        ElseIf countImage = 26 Then
            showimage(My.Forms.images.PicEndo7.Image)
        ElseIf countImage = 27 Then
            showimage(My.Forms.images.PicEndo8.Image)
        ElseIf countImage = 28 Then
            showimage(My.Forms.images.PicEndo9.Image)
        ElseIf countImage = 29 Then
            showimage(My.Forms.images.PicEndo10.Image)
        ElseIf countImage = 30 Then
            showimage(My.Forms.images.PicEndo11.Image)
        ElseIf countImage = 31 Then
            showimage(My.Forms.images.PicEndo12.Image)
        ElseIf countImage = 32 Then
            showimage(My.Forms.images.PicEndo13.Image)
        ElseIf countImage = 33 Then
            showimage(My.Forms.images.PicEndo14.Image)
        ElseIf countImage = 34 Then
            showimage(My.Forms.images.PicEndo15.Image)

        ElseIf countImage = 35 Then
            showimage(My.Forms.images.PicMix1.Image)
        ElseIf countImage = 36 Then
            showimage(My.Forms.images.PicMix2.Image)
        ElseIf countImage = 37 Then
            showimage(My.Forms.images.PicMix3.Image)
        ElseIf countImage = 38 Then
            showimage(My.Forms.images.PicMix4.Image)
        ElseIf countImage = 39 Then
            showimage(My.Forms.images.PicMix5.Image)
        ElseIf countImage = 40 Then
            showimage(My.Forms.images.PicMix6.Image)
        ElseIf countImage = 41 Then
            showimage(My.Forms.images.PicMix7.Image)
        ElseIf countImage = 42 Then
            showimage(My.Forms.images.PicMix8.Image)
        ElseIf countImage = 43 Then
            showimage(My.Forms.images.PicMix9.Image)
        ElseIf countImage = 44 Then
            showimage(My.Forms.images.PicMix10.Image)
        ElseIf countImage = 45 Then
            showimage(My.Forms.images.PicMix11.Image)
        ElseIf countImage = 46 Then
            showimage(My.Forms.images.PicMix12.Image)
        ElseIf countImage = 47 Then
            showimage(My.Forms.images.PicMix13.Image)
        End If
    End Sub

    ''' <summary>
    ''' Forward counterpart of Allimage1, using the same index-to-picture table. The cap of 47
    ''' equals 10+2+2+5+15+13, the sum of the per-type bounds set in Load.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then
        Else
            countImage = countImage + 1
        End If
        If countImage = 1 Then
            showimage(My.Forms.images.PicChil1.Image)
        ElseIf countImage = 2 Then
            showimage(My.Forms.images.PicChil2.Image)
        ElseIf countImage = 3 Then
            showimage(My.Forms.images.PicChil3.Image)
        ElseIf countImage = 4 Then
            showimage(My.Forms.images.PicChil4.Image)
        ElseIf countImage = 5 Then
            showimage(My.Forms.images.PicChil5.Image)
        ElseIf countImage = 6 Then
            showimage(My.Forms.images.PicChil6.Image)
        ElseIf countImage = 7 Then
            showimage(My.Forms.images.PicChil7.Image)
        ElseIf countImage = 8 Then
            showimage(My.Forms.images.PicChil8.Image)
        ElseIf countImage = 9 Then
            showimage(My.Forms.images.PicChil9.Image)
        ElseIf countImage = 10 Then
            showimage(My.Forms.images.PicChil10.Image)

        ElseIf countImage = 11 Then
            showimage(My.Forms.images.PicWhole1.Image)
        ElseIf countImage = 12 Then
            showimage(My.Forms.images.PicWhole2.Image)


        ElseIf countImage = 13 Then
            showimage(My.Forms.images.PicTerm1.Image)
        ElseIf countImage = 14 Then
            showimage(My.Forms.images.PicTerm2.Image)

        ElseIf countImage = 15 Then
            showimage(My.Forms.images.PicMoney1.Image)
        ElseIf countImage = 16 Then
            showimage(My.Forms.images.PicMoney2.Image)
        ElseIf countImage = 17 Then
            showimage(My.Forms.images.PicMoney3.Image)
        ElseIf countImage = 18 Then
            showimage(My.Forms.images.PicMoney4.Image)
        ElseIf countImage = 19 Then
            showimage(My.Forms.images.PicMoney5.Image)

        ElseIf countImage = 20 Then
            showimage(My.Forms.images.PicEndo1.Image)
        ElseIf countImage = 21 Then
            showimage(My.Forms.images.PicEndo2.Image)
        ElseIf countImage = 22 Then
            showimage(My.Forms.images.PicEndo3.Image)
        ElseIf countImage = 23 Then
            showimage(My.Forms.images.PicEndo4.Image)
        ElseIf countImage = 24 Then
            showimage(My.Forms.images.PicEndo5.Image)
        ElseIf countImage = 25 Then
            showimage(My.Forms.images.PicEndo6.Image)
        ElseIf countImage = 26 Then
            showimage(My.Forms.images.PicEndo7.Image)
        ElseIf countImage = 27 Then
            showimage(My.Forms.images.PicEndo8.Image)
        ElseIf countImage = 28 Then
            showimage(My.Forms.images.PicEndo9.Image)
        ElseIf countImage = 29 Then
            showimage(My.Forms.images.PicEndo10.Image)
        ElseIf countImage = 30 Then
            showimage(My.Forms.images.PicEndo11.Image)
        ElseIf countImage = 31 Then
            showimage(My.Forms.images.PicEndo12.Image)
        ElseIf countImage = 32 Then
            showimage(My.Forms.images.PicEndo13.Image)
        ElseIf countImage = 33 Then
            showimage(My.Forms.images.PicEndo14.Image)
        ElseIf countImage = 34 Then
            showimage(My.Forms.images.PicEndo15.Image)

        ElseIf countImage = 35 Then
            showimage(My.Forms.images.PicMix1.Image)
        ElseIf countImage = 36 Then
            showimage(My.Forms.images.PicMix2.Image)
        ElseIf countImage = 37 Then
            showimage(My.Forms.images.PicMix3.Image)
        ElseIf countImage = 38 Then
            showimage(My.Forms.images.PicMix4.Image)
        ElseIf countImage = 39 Then
            showimage(My.Forms.images.PicMix5.Image)
        ElseIf countImage = 40 Then
            showimage(My.Forms.images.PicMix6.Image)
        ElseIf countImage = 41 Then
            showimage(My.Forms.images.PicMix7.Image)
        ElseIf countImage = 42 Then
            showimage(My.Forms.images.PicMix8.Image)
        ElseIf countImage = 43 Then
            showimage(My.Forms.images.PicMix9.Image)
        ElseIf countImage = 44 Then
            showimage(My.Forms.images.PicMix10.Image)
        ElseIf countImage = 45 Then
            showimage(My.Forms.images.PicMix11.Image)
        ElseIf countImage = 46 Then
            showimage(My.Forms.images.PicMix12.Image)
        ElseIf countImage = 47 Then
            showimage(My.Forms.images.PicMix13.Image)
        End If

    End Sub

    ''' <summary>
    ''' Resets the index on a mode switch because the two modes use different ranges: a combined
    ''' index such as 40 would match nothing in a per-type routine. The reset does not redraw. In
    ''' combined mode the next Button1 click moves to 2 and shows PicChil2, while Button2 stays at 1
    ''' and shows PicChil1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        countImage = 1
    End Sub
    ''' <summary>
    ''' Same composition as showimage, except the background is A and the inset is read back from
    ''' PicSmoll. It relies on showimage having stored an inset there first, which Load does for the
    ''' six known types.
    ''' </summary>
    Private Sub showimageMains(ByVal A As Image)
        Dim bm As New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.YellowGreen)
        Dim borderPen As New Pen(Color.Black, 2)
        Dim insidePen As New Pen(Color.Yellow, 17)
        Dim imgJPEG As New Bitmap(735, 917)
        Dim g0 As Graphics = Graphics.FromImage(imgJPEG)
        Try

            Dim destRect As New Rectangle(0, 0, 735, 917)
            Dim srcRect As New Rectangle(0, 0, 735, 917)
            ' A is copied 1:1 into the 735 by 917 area, in the same way as the background in
            ' showimage.
            g0.DrawImage(A, destRect, srcRect, GraphicsUnit.Pixel)

        Finally
            If (Not (g0) Is Nothing) Then
                g0.Dispose()
            End If

        End Try
        g.DrawImage(imgJPEG, 0, 0, 735, 917)
        Dim imgJPEG1 As New Bitmap(617, 218)
        Dim g1 As Graphics = Graphics.FromImage(imgJPEG1)
        Try

            Dim destRect As New Rectangle(0, 0, 617, 218)
            Dim srcRect As New Rectangle(0, 0, 617, 218)
            g1.DrawImage(PicSmoll.Image, destRect, srcRect, GraphicsUnit.Pixel)

        Finally
            If (Not (g1) Is Nothing) Then
                g1.Dispose()
            End If

        End Try

        g.DrawImage(imgJPEG1, 70, 155, 617, 218)

        g.Dispose()
        borderPen.Dispose()
        insidePen.Dispose()
        imgJPEG.Dispose()
        imgJPEG1.Dispose()
        Dim oldCover As Image = PictureBox1.Image
        PictureBox1.Image = bm
        If oldCover IsNot Nothing Then oldCover.Dispose()
    End Sub
    ''' <summary>
    ''' Cycles the background while keeping the current inset. Mix steps through three cover pages,
    ''' and every other type steps through PicMain and then PicMain1 to PicMain4. A later Button1 or
    ''' Button2 redraw goes through showimage, which picks its background from m.SCType rather than
    ''' keeping the one chosen here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Types = "Mix" Then
            If countClick1 = 1 Then
                showimageMains(My.Forms.images.PicCoverPage1.Image)
            ElseIf countClick1 = 2 Then
                showimageMains(My.Forms.images.PicCoverPage2.Image)
            ElseIf countClick1 = 3 Then
                showimageMains(My.Forms.images.PicCoverPage3.Image)
                ' Set to 0 so that the increment below makes it 1, so after PicCoverPage3 the next
                ' click shows PicCoverPage1 again.
                countClick1 = 0
            End If
        Else
            If countClick1 = 1 Then
                showimageMains(My.Forms.images.PicMain.Image)
            ElseIf countClick1 = 2 Then
                showimageMains(My.Forms.images.PicMain1.Image)
            ElseIf countClick1 = 3 Then
                showimageMains(My.Forms.images.PicMain2.Image)
            ElseIf countClick1 = 4 Then
                showimageMains(My.Forms.images.PicMain3.Image)
            ElseIf countClick1 = 5 Then
                showimageMains(My.Forms.images.PicMain4.Image)
                ' Completes the five-step cycle: after PicMain4 the counter goes to 0 and then 1,
                ' so the next click shows PicMain.
                countClick1 = 0
            End If
        End If
        countClick1 = countClick1 + 1
    End Sub
End Class
