''' <summary>
''' On load, fills a grid of four tiers (CM, ZM, DM, BM) by five measures with fixed required
''' figures. It copies the achieved figure for each measure from existing text boxes into every
''' tier. It then shows the difference, achieved minus required, with a "+" sign when ahead. All
''' work happens once in the Load handler, in a fixed order: required and achieved text is set first
''' because the difference step reads both back with Val, and the sign step then reads the
''' differences. The four buttons only open the per-tier forms.
''' </summary>
Public Class CLUBmember

    Private Sub CLUBmember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Required targets are fixed in code and fall from CM down to BM for every measure. To
        ' change a tier's threshold, edit the literal here, since the later steps read the value
        ' back from the text box rather than from these numbers.
        ReqdCM_MINLIVES.Text = 50
        ReqdZM_MINLIVES.Text = 40
        ReqdDM_MINLIVES.Text = 30
        ReqdBM_MINLIVES.Text = 20

        ReqdCM_NL.Text = 130
        ReqdZM_NL.Text = 100
        ReqdDM_NL.Text = 80
        ReqdBM_NL.Text = 50

        ReqdCM_Linf.Text = 600
        ReqdZM_Linf.Text = 400
        ReqdDM_Linf.Text = 250
        ReqdBM_Linf.Text = 150

        ReqdCM_rm.Text = 200000
        ReqdZM_rm.Text = 140000
        ReqdDM_rm.Text = 90000
        ReqdBM_rm.Text = 50000

        ReqdCM_fym.Text = 200000
        ReqdZM_fym.Text = 140000
        ReqdDM_fym.Text = 60000
        ReqdBM_fym.Text = 35000

        ' Each tier gets the same achieved figure, so only the required figure differs along a
        ' row. Val returns 0 for empty or non-numeric text, so a blank source box shows as 0
        ' achieved and the full required amount as the shortfall.
        AchCM_rm.Text = Val(Recom.Text)
        AchZM_rm.Text = Val(Recom.Text)
        AchDM_rm.Text = Val(Recom.Text)
        AchBM_rm.Text = Val(Recom.Text)

        AchCM_fym.Text = Val(Firstcomm.Text)
        AchZM_fym.Text = Val(Firstcomm.Text)
        AchDM_fym.Text = Val(Firstcomm.Text)
        AchBM_fym.Text = Val(Firstcomm.Text)

        ' The MINLIVES row and the NL row both read txtNetLives, so they always show the same
        ' achieved number against different targets (50 versus 130 for CM).
        AchCM_MINLIVES.Text = Val(txtNetLives.Text)
        AchZM_MINLIVES.Text = Val(txtNetLives.Text)
        AchDM_MINLIVES.Text = Val(txtNetLives.Text)
        AchBM_MINLIVES.Text = Val(txtNetLives.Text)

        AchCM_NL.Text = Val(txtNetLives.Text)
        AchZM_NL.Text = Val(txtNetLives.Text)
        AchDM_NL.Text = Val(txtNetLives.Text)
        AchBM_NL.Text = Val(txtNetLives.Text)

        ' The lives-in-force row is the only one fed by txtNumberOfLivesInforce; its targets run
        ' from 600 for CM down to 150 for BM.
        AchCM_Linf.Text = Val(txtNumberOfLivesInforce.Text)
        AchZM_Linf.Text = Val(txtNumberOfLivesInforce.Text)
        AchDM_Linf.Text = Val(txtNumberOfLivesInforce.Text)
        AchBM_Linf.Text = Val(txtNumberOfLivesInforce.Text)

        ' Multiplying by -1 turns required minus achieved into achieved minus required, so a
        ' negative result means short of target. Example: Recom at 150000 gives SfCM_rm = (200000
        ' - 150000) * -1 = -50000, and SfZM_rm = (140000 - 150000) * -1 = 10000, shown as +10000
        ' after the sign step below.
        SfCM_MINLIVES.Text = (Val(ReqdCM_MINLIVES.Text) - Val(AchCM_MINLIVES.Text)) * -1
        SfZM_MINLIVES.Text = (Val(ReqdZM_MINLIVES.Text) - Val(AchZM_MINLIVES.Text)) * -1
        SfDM_MINLIVES.Text = (Val(ReqdDM_MINLIVES.Text) - Val(AchDM_MINLIVES.Text)) * -1
        SfBM_MINLIVES.Text = (Val(ReqdBM_MINLIVES.Text) - Val(AchBM_MINLIVES.Text)) * -1

        SfCM_NL.Text = (Val(ReqdCM_NL.Text) - Val(AchCM_NL.Text)) * -1
        SfZM_NL.Text = (Val(ReqdZM_NL.Text) - Val(AchZM_NL.Text)) * -1
        SfDM_NL.Text = (Val(ReqdDM_NL.Text) - Val(AchDM_NL.Text)) * -1
        SfBM_NL.Text = (Val(ReqdBM_NL.Text) - Val(AchBM_NL.Text)) * -1

        SfCM_Linf.Text = (Val(ReqdCM_Linf.Text) - Val(AchCM_Linf.Text)) * -1
        SfZM_Linf.Text = (Val(ReqdZM_Linf.Text) - Val(AchZM_Linf.Text)) * -1
        SfDM_Linf.Text = (Val(ReqdDM_Linf.Text) - Val(AchDM_Linf.Text)) * -1
        SfBM_Linf.Text = (Val(ReqdBM_Linf.Text) - Val(AchBM_Linf.Text)) * -1

        SfCM_rm.Text = (Val(ReqdCM_rm.Text) - Val(AchCM_rm.Text)) * -1
        SfZM_rm.Text = (Val(ReqdZM_rm.Text) - Val(AchZM_rm.Text)) * -1
        SfDM_rm.Text = (Val(ReqdDM_rm.Text) - Val(AchDM_rm.Text)) * -1
        SfBM_rm.Text = (Val(ReqdBM_rm.Text) - Val(AchBM_rm.Text)) * -1

        SfCM_fym.Text = (Val(ReqdCM_fym.Text) - Val(AchCM_fym.Text)) * -1
        SfZM_fym.Text = (Val(ReqdZM_fym.Text) - Val(AchZM_fym.Text)) * -1
        SfDM_fym.Text = (Val(ReqdDM_fym.Text) - Val(AchDM_fym.Text)) * -1
        SfBM_fym.Text = (Val(ReqdBM_fym.Text) - Val(AchBM_fym.Text)) * -1

        ' Only strictly positive differences get a "+". Negatives already carry "-", and zero
        ' stays bare. Val still parses "+10000" as 10000, so reading these boxes again later gives
        ' the same number.
        If Val(SfCM_MINLIVES.Text) > 0 Then
            SfCM_MINLIVES.Text = "+" & SfCM_MINLIVES.Text
        End If

        If Val(SfZM_MINLIVES.Text) > 0 Then
            SfZM_MINLIVES.Text = "+" & SfZM_MINLIVES.Text
        End If

        If Val(SfDM_MINLIVES.Text) > 0 Then
            SfDM_MINLIVES.Text = "+" & SfDM_MINLIVES.Text
        End If

        If Val(SfBM_MINLIVES.Text) > 0 Then
            SfBM_MINLIVES.Text = "+" & SfBM_MINLIVES.Text
        End If

        If Val(SfCM_NL.Text) > 0 Then
            SfCM_NL.Text = "+" & SfCM_NL.Text
        End If

        If Val(SfZM_NL.Text) > 0 Then
            SfZM_NL.Text = "+" & SfZM_NL.Text
        End If

        If Val(SfDM_NL.Text) > 0 Then
            SfDM_NL.Text = "+" & SfDM_NL.Text
        End If

        If Val(SfBM_NL.Text) > 0 Then
            SfBM_NL.Text = "+" & SfBM_NL.Text
        End If

        If Val(SfCM_Linf.Text) > 0 Then
            SfCM_Linf.Text = "+" & SfCM_Linf.Text
        End If

        If Val(SfZM_Linf.Text) > 0 Then
            SfZM_Linf.Text = "+" & SfZM_Linf.Text
        End If

        If Val(SfDM_Linf.Text) > 0 Then
            SfDM_Linf.Text = "+" & SfDM_Linf.Text
        End If

        If Val(SfBM_Linf.Text) > 0 Then
            SfBM_Linf.Text = "+" & SfBM_Linf.Text
        End If

        If Val(SfCM_rm.Text) > 0 Then
            SfCM_rm.Text = "+" & SfCM_rm.Text
        End If

        If Val(SfZM_rm.Text) > 0 Then
            SfZM_rm.Text = "+" & SfZM_rm.Text
        End If

        If Val(SfDM_rm.Text) > 0 Then
            SfDM_rm.Text = "+" & SfDM_rm.Text
        End If

        If Val(SfBM_rm.Text) > 0 Then
            SfBM_rm.Text = "+" & SfBM_rm.Text
        End If

        If Val(SfCM_fym.Text) > 0 Then
            SfCM_fym.Text = "+" & SfCM_fym.Text
        End If

        If Val(SfZM_fym.Text) > 0 Then
            SfZM_fym.Text = "+" & SfZM_fym.Text
        End If

        If Val(SfDM_fym.Text) > 0 Then
            SfDM_fym.Text = "+" & SfDM_fym.Text
        End If

        If Val(SfBM_fym.Text) > 0 Then
            SfBM_fym.Text = "+" & SfBM_fym.Text
        End If


    End Sub

    ''' <summary>
    ''' Buttons map to tiers as Button1 to CM, Button3 to ZM, Button4 to DM and Button2 to BM (form
    ''' CLUM_BM). Each one only calls Show and passes no data, so any figures the tier forms need
    ''' come from elsewhere.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CLUB_CM.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CLUB_ZM.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        CLUB_DM.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CLUM_BM.Show()
    End Sub
End Class
