' Lets the user build a cover picture and preview it in PictureBox1: a 735x917 canvas with a
' full-size background and a 617x218 plan image laid over it at (70,155). On Load, the plan type
' and name are read from MixPresentation, countClick is set to the number of images that plan has,
' and the plan's first image is drawn. Button1 and Button2 step countImage forward and back. They
' move either within the current plan or, when CheckBox1 is checked, through a fixed list of 47
' images drawn from every plan. Button4 cycles the background instead. Every redraw goes through
' SetPreview, and Button3 passes the current preview to MixPresentation.PicCover and closes the
' form.
Imports System.Drawing.Drawing2D

Public Class Mixcoverimage

    ''' <summary>
    ''' One-based index of the plan image on screen. It starts at 0 so that Load's single forward
    ''' step lands on 1. In plan mode it stays within 1..countClick, and in all-images mode within
    ''' 1..47.
    ''' </summary>
    Dim countImage As Integer = 0
    ''' <summary>
    ''' Upper bound for plan-mode stepping, set in Load to the image count of the matched plan (5,
    ''' 10 or 13, or 15 for "Endow"). It stays 1 when no plan matches.
    ''' </summary>
    Dim countClick As Integer = 1
    ''' <summary>
    ''' Next background slot Button4 will draw. It is set to 0 after the last slot and then
    ''' incremented, so it wraps back to 1.
    ''' </summary>
    Dim countClick1 As Integer = 1
    ''' <summary>
    ''' Plan type and name are copied from MixPresentation's labels in Load, and every branch
    ''' compares them as exact strings.
    ''' </summary>
    Dim Types As String
    Dim Plannames As String

    ''' <summary>
    ''' Forward step. In plan mode, countImage rises by one until it equals countClick, after which
    ''' the same image is redrawn; for DHAN VARSHA (countClick 5), clicks show images 2, 3, 4, 5, 5.
    ''' With CheckBox1 checked, the step and the cap of 47 are handled by Allimage2 instead.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = False Then
            If countImage = countClick Then
            Else
                countImage = countImage + 1
            End If
            ' Types and Plannames do not change after Load, so the same drawing routine runs on
            ' every click. When no pair matches, countImage still moves but nothing is redrawn.
            If Types = "Mix" And Plannames = "DHAN VARSHA" Then
                MoneyPlan()
            ElseIf Types = "Mix" And Plannames = "CHILD EDUCATIONS" Then
                ChildrenPlans()
            ElseIf Types = "Mix" And Plannames = "PENSION PLUS" Then
                MixPlan()
            End If
        Else
            Allimage2()
        End If
    End Sub
    ''' <summary>
    ''' Backward step, the mirror of Button1: countImage falls by one but never below 1, and the
    ''' matching plan image is redrawn. Checked mode hands off to Allimage1, which keeps the same
    ''' floor.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CheckBox1.Checked = False Then
            If countImage = 1 Then
            Else
                countImage = countImage - 1
            End If
            If Types = "Mix" And Plannames = "DHAN VARSHA" Then
                MoneyPlan()
            ElseIf Types = "Mix" And Plannames = "CHILD EDUCATIONS" Then
                ChildrenPlans()
            ElseIf Types = "Mix" And Plannames = "PENSION PLUS" Then
                MixPlan()
            End If
        Else
            Allimage1()
        End If
     
    End Sub
    ''' <summary>
    ''' Maps countImage 1..5 to the five money images. Any other value draws nothing and leaves the
    ''' preview as it was. The range equals the countClick of 5 set in Load, so plan-mode stepping
    ''' stays inside it.
    ''' </summary>
    Private Sub MoneyPlan()
        If countImage = 1 Then
            showimage(images.PicMoney1.Image)
        ElseIf countImage = 2 Then
            showimage(images.PicMoney2.Image)
        ElseIf countImage = 3 Then
            showimage(images.PicMoney3.Image)
        ElseIf countImage = 4 Then
            showimage(images.PicMoney4.Image)
        ElseIf countImage = 5 Then
            showimage(images.PicMoney5.Image)
        End If
    End Sub
    ''' <summary>
    ''' Maps countImage 1..10 to the ten children images. This matches the countClick of 10 that
    ''' Load sets for CHILD EDUCATIONS, so forward stepping stops on the last entry.
    ''' </summary>
    Private Sub ChildrenPlans()
        If countImage = 1 Then
            showimage(images.PicChil1.Image)
        ElseIf countImage = 2 Then
            showimage(images.PicChil2.Image)
        ElseIf countImage = 3 Then
            showimage(images.PicChil3.Image)
        ElseIf countImage = 4 Then
            showimage(images.PicChil4.Image)
        ElseIf countImage = 5 Then
            showimage(images.PicChil5.Image)
        ElseIf countImage = 6 Then
            showimage(images.PicChil6.Image)
        ElseIf countImage = 7 Then
            showimage(images.PicChil7.Image)
        ElseIf countImage = 8 Then
            showimage(images.PicChil8.Image)
        ElseIf countImage = 9 Then
            showimage(images.PicChil9.Image)
        ElseIf countImage = 10 Then
            showimage(images.PicChil10.Image)
        End If
    End Sub
    ''' <summary>
    ''' Maps countImage 1..13 to the thirteen mix images. This matches the countClick of 13 that
    ''' Load sets for PENSION PLUS.
    ''' </summary>
    Private Sub MixPlan()
        If countImage = 1 Then
            showimage(images.PicMix1.Image)
        ElseIf countImage = 2 Then
            showimage(images.PicMix2.Image)
        ElseIf countImage = 3 Then
            showimage(images.PicMix3.Image)
        ElseIf countImage = 4 Then
            showimage(images.PicMix4.Image)
        ElseIf countImage = 5 Then
            showimage(images.PicMix5.Image)
        ElseIf countImage = 6 Then
            showimage(images.PicMix6.Image)
        ElseIf countImage = 7 Then
            showimage(images.PicMix7.Image)
        ElseIf countImage = 8 Then
            showimage(images.PicMix8.Image)
        ElseIf countImage = 9 Then
            showimage(images.PicMix9.Image)
        ElseIf countImage = 10 Then
            showimage(images.PicMix10.Image)
        ElseIf countImage = 11 Then
            showimage(images.PicMix11.Image)
        ElseIf countImage = 12 Then
            showimage(images.PicMix12.Image)
        ElseIf countImage = 13 Then
            showimage(images.PicMix13.Image)
        End If
    End Sub
    ''' <summary>
    ''' Builds a fresh preview for plan image A over the fixed PicCoverPage2 background, regardless
    ''' of what Button4 last chose. The background is copied through a 735x917 source rectangle in
    ''' pixel units, so only its top-left 735x917 pixels are used. A is recorded in PicSmoll so that
    ''' showimageMains can later lay it over a different background.
    ''' </summary>
    Private Sub showimage(ByVal A As Image)

        Dim b As New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(b)
        ' The YellowGreen fill lies beneath every layer drawn after it.
        g.Clear(Color.YellowGreen)
        Dim r As New Pen(Color.Black, 2)
        Dim yellow As New Pen(Color.Yellow, 17)
        Dim savedImg As New Bitmap(735, 917)
        Using ss As Graphics = Graphics.FromImage(savedImg)
            Dim srcRect As New Rectangle(0, 0, 735, 917)
            Dim destRect As New Rectangle(0, 0, 735, 917)
            ss.DrawImage(images.PicCoverPage2.Image, destRect, srcRect, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(savedImg, 0, 0, 735, 917)
        PicSmoll.Image = A
        ' Only the top-left 617x218 pixels of A are taken. Placed at (70,155), the strip spans x
        ' 70..687 and y 155..373, inside the 735x917 canvas.
        Dim savedImg1 As New Bitmap(617, 218)
        Using ss As Graphics = Graphics.FromImage(savedImg1)
            Dim srcRect As New Rectangle(0, 0, 617, 218)
            Dim destRect As New Rectangle(0, 0, 617, 218)
            ss.DrawImage(A, destRect, srcRect, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(savedImg1, 70, 155, 617, 218)
        ' The temporaries are released here, but b is not: it becomes the preview, and SetPreview
        ' takes it over from this point.
        g.Dispose()
        r.Dispose()
        yellow.Dispose()
        savedImg.Dispose()
        savedImg1.Dispose()
        SetPreview(b)


    End Sub

    ''' <summary>
    ''' Shows b in PictureBox1 and releases the previous preview unless it was handed to MixPresentation.
    ''' </summary>
    Private Sub SetPreview(ByVal b As Image)
        ' Read before the swap so the old bitmap is released only after PictureBox1 no longer
        ' shows it.
        Dim old As Image = PictureBox1.Image
        PictureBox1.Image = b
        If old IsNot Nothing AndAlso old IsNot MixPresentation.PicCover.Image Then
            old.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Must run before any button click, since every drawing branch depends on Types and Plannames.
    ''' countClick is set first because the step below compares against it. Since countClick is at
    ''' least 1 and countImage starts at 0, the step always yields 1, so the plan's first image is
    ''' shown.
    ''' </summary>
    Private Sub Mixcoverimage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Types = MixPresentation.LblPlanType.Text
        Plannames = MixPresentation.PlanName.Text
        If Types = "Mix" And Plannames = "CHILD EDUCATIONS" Then
            countClick = 10
        ElseIf Types = "Endow" Then
            countClick = 15
        ElseIf Types = "Mix" And Plannames = "DHAN VARSHA" Then
            countClick = 5
        ElseIf Types = "Mix" And Plannames = "PENSION PLUS" Then
            countClick = 13
        End If
        If countImage = countClick Then
        Else
            countImage = countImage + 1
        End If
        If Types = "Mix" And Plannames = "DHAN VARSHA" Then
            MoneyPlan()
        ElseIf Types = "Mix" And Plannames = "CHILD EDUCATIONS" Then
            ChildrenPlans()
        ElseIf Types = "Mix" And Plannames = "PENSION PLUS" Then
            MixPlan()
        End If
    End Sub

    ''' <summary>
    ''' Hands the current preview to MixPresentation. SetPreview compares against PicCover.Image, so
    ''' this bitmap is not disposed while MixPresentation displays it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MixPresentation.PicCover.Image = PictureBox1.Image
        Me.Close()
    End Sub

    ''' <summary>
    ''' All-images backward step over a fixed 47-entry order: 1-10 children, 11-12 whole, 13-14
    ''' term, 15-19 money, 20-34 endowment, 35-47 mix. countImage stops at 1. Allimage2 repeats the
    ''' same table, so the two lists have to keep the same order.
    ''' </summary>
    Private Sub Allimage1()
        If countImage = 1 Then
        Else
            countImage = countImage - 1
        End If
        If countImage = 1 Then
            showimage(images.PicChil1.Image)
        ElseIf countImage = 2 Then
            showimage(images.PicChil2.Image)
        ElseIf countImage = 3 Then
            showimage(images.PicChil3.Image)
        ElseIf countImage = 4 Then
            showimage(images.PicChil4.Image)
        ElseIf countImage = 5 Then
            showimage(images.PicChil5.Image)
        ElseIf countImage = 6 Then
            showimage(images.PicChil6.Image)
        ElseIf countImage = 7 Then
            showimage(images.PicChil7.Image)
        ElseIf countImage = 8 Then
            showimage(images.PicChil8.Image)
        ElseIf countImage = 9 Then
            showimage(images.PicChil9.Image)
        ElseIf countImage = 10 Then
            showimage(images.PicChil10.Image)
        ElseIf countImage = 11 Then
            showimage(images.PicWhole1.Image)
        ElseIf countImage = 12 Then
            showimage(images.PicWhole2.Image)
        ElseIf countImage = 13 Then
            showimage(images.PicTerm1.Image)
        ElseIf countImage = 14 Then
            showimage(images.PicTerm2.Image)
        ElseIf countImage = 15 Then
            showimage(images.PicMoney1.Image)
        ElseIf countImage = 16 Then
            showimage(images.PicMoney2.Image)
        ElseIf countImage = 17 Then
            showimage(images.PicMoney3.Image)
        ElseIf countImage = 18 Then
            showimage(images.PicMoney4.Image)
        ElseIf countImage = 19 Then
            showimage(images.PicMoney5.Image)
        ElseIf countImage = 20 Then
            showimage(images.PicEndo1.Image)
        ElseIf countImage = 21 Then
            showimage(images.PicEndo2.Image)
        ElseIf countImage = 22 Then
            showimage(images.PicEndo3.Image)
        ElseIf countImage = 23 Then
            showimage(images.PicEndo4.Image)
        ElseIf countImage = 24 Then
            showimage(images.PicEndo5.Image)
        ElseIf countImage = 25 Then
            showimage(images.PicEndo6.Image)
        ElseIf countImage = 26 Then
            showimage(images.PicEndo7.Image)
        ElseIf countImage = 27 Then
            showimage(images.PicEndo8.Image)
        ElseIf countImage = 28 Then
            showimage(images.PicEndo9.Image)
        ElseIf countImage = 29 Then
            showimage(images.PicEndo10.Image)
        ElseIf countImage = 30 Then
            showimage(images.PicEndo11.Image)
        ElseIf countImage = 31 Then
            showimage(images.PicEndo12.Image)
        ElseIf countImage = 32 Then
            showimage(images.PicEndo13.Image)
        ElseIf countImage = 33 Then
            showimage(images.PicEndo14.Image)
        ElseIf countImage = 34 Then
            showimage(images.PicEndo15.Image)
        ElseIf countImage = 35 Then
            showimage(images.PicMix1.Image)
        ElseIf countImage = 36 Then
            showimage(images.PicMix2.Image)
        ElseIf countImage = 37 Then
            showimage(images.PicMix3.Image)
        ElseIf countImage = 38 Then
            showimage(images.PicMix4.Image)
        ElseIf countImage = 39 Then
            showimage(images.PicMix5.Image)
        ElseIf countImage = 40 Then
            showimage(images.PicMix6.Image)
        ElseIf countImage = 41 Then
            showimage(images.PicMix7.Image)
        ElseIf countImage = 42 Then
            showimage(images.PicMix8.Image)
        ElseIf countImage = 43 Then
            showimage(images.PicMix9.Image)
        ElseIf countImage = 44 Then
            showimage(images.PicMix10.Image)
        ElseIf countImage = 45 Then
            showimage(images.PicMix11.Image)
        ElseIf countImage = 46 Then
            showimage(images.PicMix12.Image)
        ElseIf countImage = 47 Then
            showimage(images.PicMix13.Image)
        End If
    End Sub
    ''' <summary>
    ''' Forward counterpart of Allimage1 with the same 47-entry order, stopping at 47. At 47, a
    ''' further click redraws PicMix13.
    ''' </summary>
    Private Sub Allimage2()
        If countImage = 47 Then
        Else
            countImage = countImage + 1
        End If

        If countImage = 1 Then
            showimage(images.PicChil1.Image)
        ElseIf countImage = 2 Then
            showimage(images.PicChil2.Image)
        ElseIf countImage = 3 Then
            showimage(images.PicChil3.Image)
        ElseIf countImage = 4 Then
            showimage(images.PicChil4.Image)
        ElseIf countImage = 5 Then
            showimage(images.PicChil5.Image)
        ElseIf countImage = 6 Then
            showimage(images.PicChil6.Image)
        ElseIf countImage = 7 Then
            showimage(images.PicChil7.Image)
        ElseIf countImage = 8 Then
            showimage(images.PicChil8.Image)
        ElseIf countImage = 9 Then
            showimage(images.PicChil9.Image)
        ElseIf countImage = 10 Then
            showimage(images.PicChil10.Image)
        ElseIf countImage = 11 Then
            showimage(images.PicWhole1.Image)
        ElseIf countImage = 12 Then
            showimage(images.PicWhole2.Image)
        ElseIf countImage = 13 Then
            showimage(images.PicTerm1.Image)
        ElseIf countImage = 14 Then
            showimage(images.PicTerm2.Image)
        ElseIf countImage = 15 Then
            showimage(images.PicMoney1.Image)
        ElseIf countImage = 16 Then
            showimage(images.PicMoney2.Image)
        ElseIf countImage = 17 Then
            showimage(images.PicMoney3.Image)
        ElseIf countImage = 18 Then
            showimage(images.PicMoney4.Image)
        ElseIf countImage = 19 Then
            showimage(images.PicMoney5.Image)
        ElseIf countImage = 20 Then
            showimage(images.PicEndo1.Image)
        ElseIf countImage = 21 Then
            showimage(images.PicEndo2.Image)
        ElseIf countImage = 22 Then
            showimage(images.PicEndo3.Image)
        ElseIf countImage = 23 Then
            showimage(images.PicEndo4.Image)
        ElseIf countImage = 24 Then
            showimage(images.PicEndo5.Image)
        ElseIf countImage = 25 Then
            showimage(images.PicEndo6.Image)
        ElseIf countImage = 26 Then
            showimage(images.PicEndo7.Image)
        ElseIf countImage = 27 Then
            showimage(images.PicEndo8.Image)
        ElseIf countImage = 28 Then
            showimage(images.PicEndo9.Image)
        ElseIf countImage = 29 Then
            showimage(images.PicEndo10.Image)
        ElseIf countImage = 30 Then
            showimage(images.PicEndo11.Image)
        ElseIf countImage = 31 Then
            showimage(images.PicEndo12.Image)
        ElseIf countImage = 32 Then
            showimage(images.PicEndo13.Image)
        ElseIf countImage = 33 Then
            showimage(images.PicEndo14.Image)
        ElseIf countImage = 34 Then
            showimage(images.PicEndo15.Image)
        ElseIf countImage = 35 Then
            showimage(images.PicMix1.Image)
        ElseIf countImage = 36 Then
            showimage(images.PicMix2.Image)
        ElseIf countImage = 37 Then
            showimage(images.PicMix3.Image)
        ElseIf countImage = 38 Then
            showimage(images.PicMix4.Image)
        ElseIf countImage = 39 Then
            showimage(images.PicMix5.Image)
        ElseIf countImage = 40 Then
            showimage(images.PicMix6.Image)
        ElseIf countImage = 41 Then
            showimage(images.PicMix7.Image)
        ElseIf countImage = 42 Then
            showimage(images.PicMix8.Image)
        ElseIf countImage = 43 Then
            showimage(images.PicMix9.Image)
        ElseIf countImage = 44 Then
            showimage(images.PicMix10.Image)
        ElseIf countImage = 45 Then
            showimage(images.PicMix11.Image)
        ElseIf countImage = 46 Then
            showimage(images.PicMix12.Image)
        ElseIf countImage = 47 Then
            showimage(images.PicMix13.Image)
        End If


    End Sub

    ''' <summary>
    ''' Both directions of the toggle restart at index 1 without redrawing, which also brings the
    ''' index back inside a plan's range after all-images mode. After checking, the next Button1
    ''' click shows entry 2 (PicChil2), and a Button2 click shows entry 1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        countImage = 1
    End Sub

    ''' <summary>
    ''' Same composition as showimage, but the background is A and the overlay is whichever plan
    ''' image PicSmoll holds, so changing the background keeps the chosen plan image. The result
    ''' goes through SetPreview in the same way.
    ''' </summary>
    Private Sub showimageMains(ByVal A As Image)

        Dim b As New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(b)
        g.Clear(Color.YellowGreen)
        Dim r As New Pen(Color.Black, 2)
        Dim yellow As New Pen(Color.Yellow, 17)
        Dim savedImg As New Bitmap(735, 917)
        Using ss As Graphics = Graphics.FromImage(savedImg)
            Dim srcRect As New Rectangle(0, 0, 735, 917)
            Dim destRect As New Rectangle(0, 0, 735, 917)

            ss.DrawImage(A, destRect, srcRect, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(savedImg, 0, 0, 735, 917)
     
        Dim savedImg1 As New Bitmap(617, 218)
        Using ss As Graphics = Graphics.FromImage(savedImg1)
            Dim srcRect As New Rectangle(0, 0, 617, 218)
            Dim destRect As New Rectangle(0, 0, 617, 218)

            ' Uses the plan image showimage last set in PicSmoll, if any.
            If PicSmoll.Image IsNot Nothing Then
                ss.DrawImage(PicSmoll.Image, destRect, srcRect, GraphicsUnit.Pixel)
            End If
        End Using
        g.DrawImage(savedImg1, 70, 155, 617, 218)
        g.Dispose()
        r.Dispose()
        yellow.Dispose()
        savedImg.Dispose()
        savedImg1.Dispose()
        SetPreview(b)


    End Sub

    ''' <summary>
    ''' Cycles the background: three cover pages for "Mix", five main images for any other type. The
    ''' last slot sets countClick1 to 0 so that the increment below wraps it to 1; for Mix, clicks
    ''' show pages 1, 2, 3, 1, 2. The next plan-image step calls showimage, which goes back to
    ''' PicCoverPage2 while countClick1 keeps its place.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Types = "Mix" Then
            If countClick1 = 1 Then
                showimageMains(images.PicCoverPage1.Image)
            ElseIf countClick1 = 2 Then
                showimageMains(images.PicCoverPage2.Image)
            ElseIf countClick1 = 3 Then
                showimageMains(images.PicCoverPage3.Image)
                countClick1 = 0
            End If
        Else
            If countClick1 = 1 Then
                showimageMains(images.PicMain.Image)
            ElseIf countClick1 = 2 Then
                showimageMains(images.PicMain1.Image)
            ElseIf countClick1 = 3 Then
                showimageMains(images.PicMain2.Image)
            ElseIf countClick1 = 4 Then
                showimageMains(images.PicMain3.Image)
            ElseIf countClick1 = 5 Then
                showimageMains(images.PicMain4.Image)
                countClick1 = 0
            End If
        End If

        ' Runs after every branch, including the wrap-around ones, which is why those set 0 rather
        ' than 1.
        countClick1 = countClick1 + 1
    End Sub
End Class
