' Builds a presentation's cover page as a bitmap and fills a benefit grid for one plan. Coverimag
' maps a plan code to a banner picture and a plan-type label, then layers a full-page background
' and that banner onto a 735x917 bitmap shown in PicCover. CoverimagMulti produces the same layout
' with fixed pictures for the mixed case. SHOWpRESENTATION reads the entry fields on Mainpr,
' converts them with Val, and hands them to one PlanDB routine chosen by plan number, which
' receives DataGridView1 to fill. Button3 sends the display to the single-plan or multi-plan web
' view depending on SCType.
Imports System.Data.SQLite
Imports System.Drawing.Drawing2D
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the CoverImage window; nothing on this form is changed by the click.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CoverImage.Show()
    End Sub

    ''' <summary>
    ''' Only an SCType exactly equal to "N" takes the single-plan route with xCoverPlanCode; every
    ''' other value goes to the multi-plan view.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If m.SCType = "N" Then
            showprentationInWeb(xCoverPlanCode)
        Else
            showprentationInMultiWeb()
        End If
    End Sub
    ''' <summary>
    ''' Each code is tested by its own If, not ElseIf, so every comparison runs, but the codes are
    ''' all distinct, so at most one block sets img and the label. Matching is exact string
    ''' equality: "41" matches but "041" or " 41" does not. If no code matches, LblPlanType keeps
    ''' whatever text it had before. Several codes share a picture; for example "14", "814", "802"
    ''' and "171" all use PicEndo1.
    ''' </summary>
    Private Sub Coverimag(ByVal PlanCode As String)
        Dim img As Image
        If PlanCode = "41" Then
            img = images.PicChil1.Image
            LblPlanType.Text = "Child"
        End If

        If PlanCode = "50" Then
            img = images.PicChil2.Image
            LblPlanType.Text = "Child"
        End If

        If PlanCode = "102" Then
            img = images.PicChil3.Image
            LblPlanType.Text = "Child"
        End If

        If PlanCode = "159" Then
            img = images.PicChil4.Image
            LblPlanType.Text = "Child"
        End If

        If PlanCode = "184" Then
            img = images.PicChil5.Image
            LblPlanType.Text = "Child"
        End If

        If PlanCode = "185" Then
            img = images.PicChil6.Image
            LblPlanType.Text = "Child"
        End If

        If PlanCode = "814" Then
            img = images.PicEndo1.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "14" Then
            img = images.PicEndo1.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "48" Then
            img = images.PicEndo2.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "88" Then
            img = images.PicEndo3.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "89" Then
            img = images.PicEndo4.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "90" Then
            img = images.PicEndo5.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "91" Then
            img = images.PicEndo6.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "103" Then
            img = images.PicEndo7.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "133" Then
            img = images.PicEndo8.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "136" Then
            img = images.PicEndo9.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "149" Then
            img = images.PicEndo10.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "162" Then
            img = images.PicEndo11.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "165" Then
            img = images.PicEndo12.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "167" Then
            img = images.PicEndo13.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "168" Then
            img = images.PicEndo14.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "186" Then
            img = images.PicEndo15.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "802" Then
            img = images.PicEndo1.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "807" Then
            img = images.PicEndo4.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "811" Then
            img = images.PicEndo8.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "812" Then
            img = images.PicEndo11.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "815" Then
            img = images.PicEndo10.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "820" Then
            img = images.PicMoney1.Image
            LblPlanType.Text = "Money"
        End If
        If PlanCode = "821" Then
            img = images.PicMoney2.Image
            LblPlanType.Text = "Money"
        End If

        If PlanCode = "75" Then
            img = images.PicMoney1.Image
            LblPlanType.Text = "Money"
        End If

        If PlanCode = "93" Then
            img = images.PicMoney2.Image
            LblPlanType.Text = "Money"
        End If
        If PlanCode = "106" Then
            img = images.PicMoney3.Image
            LblPlanType.Text = "Money"
        End If
        If PlanCode = "107" Then
            img = images.PicMoney4.Image
            LblPlanType.Text = "Money"
        End If

        If PlanCode = "108" Then
            img = images.PicMoney5.Image
            LblPlanType.Text = "Money"
        End If

        If PlanCode = "179" Then
            img = images.PicMoney1.Image
            LblPlanType.Text = "Money"
        End If

        If PlanCode = "192" Then
            img = images.picBharti.Image
            LblPlanType.Text = "Money"
        End If

        If PlanCode = "189" Then
            img = images.PicWhole1.Image
            LblPlanType.Text = "Whole"
        End If

        If PlanCode = "2" Then
            img = images.PicWhole1.Image
            LblPlanType.Text = "Whole"
        End If

        If PlanCode = "5" Then
            img = images.PicWhole2.Image
            LblPlanType.Text = "Whole"
        End If

        If PlanCode = "8" Then
            img = images.PicWhole1.Image
            LblPlanType.Text = "Whole"
        End If

        If PlanCode = "114" Then
            img = images.PicWhole2.Image
            LblPlanType.Text = "Whole"
        End If

        If PlanCode = "178" Then
            img = images.PicWhole1.Image
            LblPlanType.Text = "Whole"
        End If

        ' Code "818" takes the PicEndo2 picture yet labels the plan "Whole", so the picture group
        ' and the label are set independently here.
        If PlanCode = "818" Then
            img = images.PicEndo2.Image
            LblPlanType.Text = "Whole"
        End If

        If PlanCode = "43" Then
            img = images.PicTerm1.Image
            LblPlanType.Text = "Term"
        End If

        If PlanCode = "164" Then
            img = images.PicTerm2.Image
            LblPlanType.Text = "Term"
        End If

        If PlanCode = "190" Then
            img = images.PicTerm1.Image
            LblPlanType.Text = "Term"
        End If

        If PlanCode = "822" Then
            img = images.PicTerm2.Image
            LblPlanType.Text = "Term"
        End If

        If PlanCode = "823" Then
            img = images.PicTerm1.Image
            LblPlanType.Text = "Term"
        End If

        If PlanCode = "171" Then
            img = images.PicEndo1.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "175" Then
            img = images.PicEndo2.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "805" Then
            img = images.PicEndo3.Image
            LblPlanType.Text = "Endow"
        End If

        If PlanCode = "806" Then
            img = images.PicEndo4.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "816" Then
            img = images.PicEndo3.Image
            LblPlanType.Text = "Endow"
        End If
        If PlanCode = "817" Then
            img = images.PicEndo4.Image
            LblPlanType.Text = "Endow"
        End If
        ' Starts from a YellowGreen fill, which is then painted over wherever the background image
        ' below has opaque pixels.
        Dim bmCover As New Bitmap(735, 917)
        Dim Cover As Graphics
        Cover = Graphics.FromImage(bmCover)
        Cover.Clear(Color.YellowGreen)
        Dim ar_Pen As New Pen(Color.Black, 2)
        Dim ar_Pen2 As New Pen(Color.Yellow, 17)
        Dim Cmain1 As New Bitmap(735, 917)
        ' Source and destination rectangles are both 735x917 at the origin in pixel units, so the
        ' top-left region of PicMain is copied one to one, cropped rather than scaled.
        Using R As Graphics = Graphics.FromImage(Cmain1)
            Dim _Rectangle As New Rectangle(0, 0, 735, 917)
            Dim _RectangleS As New Rectangle(0, 0, 735, 917)
            R.DrawImage(images.PicMain.Image, _RectangleS, _Rectangle, GraphicsUnit.Pixel)
        End Using
        Cover.DrawImage(Cmain1, 0, 0, 735, 917)

        ' The banner is cropped the same way to 617x218 and placed at (70, 155). Its right edge
        ' lands at 70 + 617 = 687 and its bottom at 155 + 218 = 373, leaving a 70-pixel left
        ' margin and a 48-pixel right margin on the 735-wide page.
        Dim pc As New Bitmap(617, 218)
        Using gh As Graphics = Graphics.FromImage(pc)
            Dim _RectangleCover As New Rectangle(0, 0, 617, 218)
            Dim _RectangleSizeCover As New Rectangle(0, 0, 617, 218)
            gh.DrawImage(img, _RectangleSizeCover, _RectangleCover, GraphicsUnit.Pixel)
        End Using
        Cover.DrawImage(pc, 70, 155, 617, 218)
        ' The drawing surface and the intermediate bitmaps are released here, after all drawing is
        ' done. bmCover itself is kept alive because PicCover displays it.
        Cover.Dispose()
        pc.Dispose()
        Cmain1.Dispose()
        ar_Pen.Dispose()
        ar_Pen2.Dispose()
        PicCover.Image = bmCover
    End Sub

    ''' <summary>
    ''' Mirrors the single-plan layout step for step, but uses PicCoverPage2 as the background and
    ''' PicMix6 as the banner, and sets the label to "Mix" before drawing, without looking at any
    ''' plan code.
    ''' </summary>
    Private Sub CoverimagMulti()
        LblPlanType.Text = "Mix"

        Dim bmCover As New Bitmap(735, 917)
        Dim Cover As Graphics
        Cover = Graphics.FromImage(bmCover)
        Cover.Clear(Color.YellowGreen)
        Dim ar_Pen As New Pen(Color.Black, 2)
        Dim ar_Pen2 As New Pen(Color.Yellow, 17)
        Dim Cmain1 As New Bitmap(735, 917)
        Using R As Graphics = Graphics.FromImage(Cmain1)
            Dim _Rectangle As New Rectangle(0, 0, 735, 917)
            Dim _RectangleS As New Rectangle(0, 0, 735, 917)
            R.DrawImage(images.PicCoverPage2.Image, _RectangleS, _Rectangle, GraphicsUnit.Pixel)
        End Using
        Cover.DrawImage(Cmain1, 0, 0, 735, 917)

        Dim pc As New Bitmap(617, 218)
        Using gh As Graphics = Graphics.FromImage(pc)
            Dim _RectangleCover As New Rectangle(0, 0, 617, 218)
            Dim _RectangleSizeCover As New Rectangle(0, 0, 617, 218)
            Dim img As Image
            img = images.PicMix6.Image
            gh.DrawImage(img, _RectangleSizeCover, _RectangleCover, GraphicsUnit.Pixel)
        End Using
        Cover.DrawImage(pc, 70, 155, 617, 218)
        Cover.Dispose()
        pc.Dispose()
        Cmain1.Dispose()
        ar_Pen.Dispose()
        ar_Pen2.Dispose()
        PicCover.Image = bmCover
    End Sub


    ''' <summary>
    ''' Rows are cleared first so that, if the chosen routine adds rows to the grid, only the output
    ''' of this run remains.
    ''' </summary>
    Private Sub SHOWpRESENTATION()
        DataGridView1.Rows.Clear()

        Dim SelPol1, PolTerm1, PPT1, SelUA1, DOC, SetOption, Mode As String
        Dim ill, ill1, ill2 As Integer
        Dim Sa, Prm As Integer
        SelPol1 = Mainpr.txtPlanCode.Text
        ' Val reads the leading numeric part of the text and skips spaces, so "814" and "8 14"
        ' both give 814, while text starting with a letter gives 0. Assigning Val's Double result
        ' to an Integer rounds it, so "814.6" becomes 815.
        ill = Val(SelPol1)
        ill1 = Val(Mainpr.txtEntryAge.Text)
        Dim ill01 As Integer
        ' The policy term goes into ill01, which is passed as the third argument, while ill2 from
        ' ComboPPT is passed fourth.
        ill01 = Val(Mainpr.ComboPolTerm.Text)
        ill2 = Val(Mainpr.ComboPPT.Text)
        DOC = Mainpr.txtDOC.Text
        Sa = Val(Mainpr.txtSA.Text)
        Prm = Val(Mainpr.txtPrm.Text)
        Mode = Mainpr.ComboMode.Text
        ' These two combo values are passed on as Ill4 in the sixth position and Ill3 in the
        ' eleventh position of every routine call below.
        Dim Ill3 As Integer = Val(Mainpr.cmbTXR03.Text)
        Dim Ill4 As Integer = Val(Mainpr.ComboSetOption.Text)
        ' Dispatch uses the numeric plan code, unlike Coverimag, which compares strings. Any code
        ' outside 814–818 and 820–823 (for example 819 or 41) calls no routine, so the grid stays
        ' empty after the clear above. Every call passes the same argument list in the same order:
        ' plan, entry age, term, premium paying term, DOC, set option, Sa, premium, Sa again,
        ' "Yes", Ill3, 40, "No", mode, grid.
        If ill = 814 Then
            PlanDB.GSF_ENDOW814(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        If ill = 815 Then
            PlanDB.GSF_ENDOW815(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        If ill = 816 Then
            PlanDB.GSF_SGL816(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        If ill = 817 Then
            PlanDB.GSF_SGL817(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        If ill = 818 Then
            PlanDB.GSF_SGL818(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        If ill = 820 Then
            PlanDB.GSF_MB820(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        If ill = 821 Then
            PlanDB.GSF_MB821(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If
        ' Codes 822 and 823 share one routine; it still receives ill as its first argument and so
        ' can tell the two apart.
        If ill = 822 Or ill = 823 Then
            PlanDB.GSF_ENDOW2223(ill, ill1, ill01, ill2, DOC, Ill4, Sa, Prm, Sa, "Yes", Ill3, 40, "No", Mode, DataGridView1)
        End If

    End Sub

    ''' <summary>
    ''' Clicking this label has no effect; the handler body is empty.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Changing the agency-code selection triggers no action here.
    ''' </summary>
    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clicking the logo has no effect in this form.
    ''' </summary>
    Private Sub logos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logos.Click

    End Sub
End Class
