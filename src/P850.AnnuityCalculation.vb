' Validates the annuity quote form and turns the entered age, joint age, deferment term and sum
' into a purchase price and yearly, half-yearly, quarterly and monthly annuity amounts.
' Button4_Click checks the inputs, stores an option index in aopt2, and calls one of four
' calculation methods chosen by the annuity type and option text. Each calculation method copies
' the form text into shared fields (isa, sage, sage_jointlife, sdeferment_term) and then calls a
' getshanthiannuity method. That method gets rates from the dget* lookup functions, adds a
' sum-dependent addition, multiplies by the sum in thousands, and leaves the results in
' annuityyly, annuityhly, annuityqly and annuityecs. The calculation method splits these into
' instalments and stores them in xYA, xHA, xQA, xMA and xSA, which Button4_Click finally writes to
' the output boxes.
Imports Perfect_Agent_Plus.TBPRates
Imports Perfect_Agent_Plus.X
Partial Public Class P850
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters key presses in the joint age box. Only backspace (code 8) and the digits 0 to 9
    ''' (codes 48 to 57) get through; any other key is marked handled, so it never reaches the box.
    ''' </summary>
    Private Sub txtJAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJAge.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the term list whenever the age changes. The number of terms is 80 minus the age,
    ''' clamped to 1..20. Example: age 65 gives terms 1 to 15, age 55 gives 25 capped to 20, and age
    ''' 82 gives -2 raised to 1.
    ''' </summary>
    Private Sub txtAge_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAge.TextChanged
        Dim TotalEages As Integer
        Dim TimeCount As Integer

        ' An empty age clears the list and returns before any recalculation, so no term is left
        ' selectable.
        If txtAge.Text = "" Then
            txtTerm.Items.Clear()
            Exit Sub
        End If

        ' Val reads leading digits and gives 0 for text with none, so such text yields the full 20
        ' terms.
        TotalEages = 80 - Val(txtAge.Text)
        If TotalEages < 1 Then TotalEages = 1
        If TotalEages > 20 Then TotalEages = 20
        txtTerm.Items.Clear()
        For TimeCount = 1 To TotalEages
            txtTerm.Items.Add(Convert.ToString(TimeCount))
        Next
        ' The list always holds at least one entry at this point, so index 0 is valid and "1"
        ' becomes the default term.
        txtTerm.SelectedIndex = 0
        ' calculateageTwo runs only while AGEEnteredBit is set.
        If AGEEnteredBit Then
            calculateageTwo()
        End If
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged

    End Sub

    Private Sub txtNane_TextChanged(sender As Object, e As EventArgs) Handles txtNane.TextChanged

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles txtYP.TextChanged

    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles txtPrem.TextChanged

    End Sub


    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click

        ' The outputs are cleared first, so any validation failure below leaves the five result
        ' boxes blank instead of showing an earlier quote.
        txtYP.Text = ""
        txtHP.Text = ""
        txtQP.Text = ""
        txtMP.Text = ""
        txtPrem.Text = ""

        Dim SA As String
        Dim age As String = txtAge.Text.ToString
        Dim jage As String = txtJAge.Text.ToString
        Dim opt As String
        SA = txtSA.Text.ToString


        ' Empty fields become "0" so that the later Convert.ToInt32 calls get a number. An empty
        ' age is then caught by the zero check, and an empty sum by the sum check.
        If age.Equals("") Then
            age = "0"
        End If

        If jage.Equals("") Then
            jage = "0"
        End If

        If SA.Equals("") Then
            SA = "0"
        End If



        If age.Equals("") OrElse age.Equals("0") Then
            massege("Please Enter Age")
            Exit Sub

        End If

        ' The allowed age range depends on the exact caption text of lblAge; when the caption
        ' matches neither string, no range check applies. Example: under "Age (30 to 79)" an age
        ' of 80 is rejected, while under "Age (30 to 85)" it passes.
        If lblAge.Text.ToString.Equals("Age (30 to 79)") Then
            If Convert.ToInt32(age) < 30 Then
                massege("Please Enter Age (30 to 79)")
                Exit Sub
            End If
            If Convert.ToInt32(age) > 79 Then
                massege("Please Enter Age (30 to 79)")
                Exit Sub
            End If
        End If

        If lblAge.Text.ToString.Equals("Age (30 to 85)") Then
            If Convert.ToInt32(age) < 30 Then
                massege("Please Enter Age (30 to 85)")
                Exit Sub
            End If
            If Convert.ToInt32(age) > 85 Then
                massege("Please Enter Age (30 to 85)")
                Exit Sub
            End If
        End If

        ' The joint age is checked only while its box is visible. As with the primary age, its
        ' range check depends on an exact match of the lblJAge caption.
        If txtJAge.Visible = True Then
            If txtJAge.Text.Equals("") Then
                massege("Please Enter Joint Life Age")
                Exit Sub
            End If

            If lblJAge.Text.ToString.Equals("Joint Life Age (30 t0 79)") Then
                If Convert.ToInt32(jage) < 30 Then
                    massege("Please Enter Joint Life Age (30 to 79)")
                    Exit Sub
                End If

                If Convert.ToInt32(jage) > 79 Then
                    massege("Please Enter Joint Life Age (30 to 79)")
                    Exit Sub
                End If
            End If

            If lblJAge.Text.ToString.Equals("Joint Life Age (30 t0 85)") Then
                If Convert.ToInt32(jage) < 30 Then
                    massege("Please Enter Joint Life Age (30 to 85)")
                    Exit Sub
                End If

                If Convert.ToInt32(jage) > 85 Then
                    massege("Please Enter Joint Life Age (30 to 85)")
                    Exit Sub
                End If
            End If
        End If

        ' A term is required only when the term box is visible; hidden, its text still flows into
        ' sdeferment_term.
        If txtTerm.Visible = True Then
            If txtTerm.Text.Equals("") Then
                massege("Please Select Term")
                Exit Sub
            End If
        End If

        If SA.Equals("") OrElse SA.Equals("0") Then
            massege("Please Enter Sum Assured")
            Exit Sub

        End If

        ' Convert.ToInt32 throws FormatException for text that is not a whole number in Int32
        ' range. Sums up to 149999 are refused with the minimum message.
        If Convert.ToInt32(SA) < 150000 Then
            massege("Please Enter Min. Sum Assured Rs. 1,50,000")
            Exit Sub
        End If

        ' aopt2 must be assigned before each call, because getshanthiannuityIS picks its plan
        ' codes from it. The deferred branches also set aopt2, to 0 or 1, but neither deferred
        ' method reads it.
        AnnuityOption = cbAnnuOpt.Text.ToString
        If CbAnnuityType.Text.ToString.Equals("Deferred") Then
            If cbAnnuOpt.Text.ToString.Equals("Deferred annuity for Single life") Then
                aopt2 = 0
                DeferredAnnuitySingle()
            End If
            If cbAnnuOpt.Text.ToString.Equals("Deferred annuity for Joint life") Then
                aopt2 = 1
                DeferredAnnuityJoin()
            End If


        End If

        If CbAnnuityType.Text.ToString.Equals("Immediate") Then
            opt = cbAnnuOpt.Text.ToString

            ' Options [A] to [G] all go through ImmediateAnnuitySingle with aopt2 0 to 6, and [H]
            ' to [J] through ImmediateAnnuityJoin with 7 to 9. Matching uses the full option text,
            ' so any change to the combo wording stops that option from calculating.
            If opt.Equals("[A] Immediate Annuity for life") Then
                aopt2 = 0
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[B] Immediate Annuity with guaranteed period of 5 years and life thereafter") Then
                aopt2 = 1
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[C] Immediate Annuity with guaranteed period of 10 years and life thereafter") Then
                aopt2 = 2
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[D] Immediate Annuity with guaranteed period of 15 years and life thereafter") Then
                aopt2 = 3
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[E] Immediate Annuity with guaranteed period of 20 years and life thereafter") Then
                aopt2 = 4
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[F] Immediate Annuity for life with return of Purchase Price") Then
                aopt2 = 5
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[G] Immediate Annuity for life increasing at a simple rate of 3% p.a.") Then
                aopt2 = 6
                ImmediateAnnuitySingle()
            End If
            If opt.Equals("[H] Joint Life Immediate Annuity for life with a provision for 50% of the annuity to the Secondary Annuitant on death of the Primary Annuitant.") Then
                aopt2 = 7
                ImmediateAnnuityJoin()
            End If
            If opt.Equals("[I] Joint Life Immediate Annuity for life with a provision for 100% of the annuity payable as long as one of the Annuitant survives.") Then
                aopt2 = 8
                ImmediateAnnuityJoin()
            End If
            If opt.Equals("[J] Joint Life Immediate Annuity for life with a provision for 100% of the annuity payable as long as one of the Annuitant survives and return of Purchase Price on death of last survivor") Then
                aopt2 = 9
                ImmediateAnnuityJoin()
            End If

        End If

        ' No step in this handler resets the x fields, so the boxes show them as left by whichever
        ' calculation method ran last.
        txtYP.Text = Convert.ToString(xYA)
        txtHP.Text = Convert.ToString(xHA)
        txtQP.Text = Convert.ToString(xQA)
        txtMP.Text = Convert.ToString(xMA)
        txtPrem.Text = Convert.ToString(xSA)

    End Sub

    ''' <summary>
    ''' The shared fields assigned here are the inputs getshanthiannuityDJ reads, so they must be
    ''' set before that call.
    ''' </summary>
    Private Sub DeferredAnnuityJoin()

        isa = Convert.ToInt32(txtSA.Text.ToString)
        Dim isa_tm As Integer = CInt(Math.Truncate(Math.Round((1.018 * isa))))

        sage = txtAge.Text.ToString
        sage_jointlife = txtJAge.Text.ToString
        sdeferment_term = txtTerm.Text.ToString


        ' Adds 1.8% to the sum and rounds: 150000 becomes 152700, and 1,000,000 becomes 1,018,000.
        ' This value becomes xSA, which is shown in txtPrem.
        Dim ia_inamount As Integer =
            CInt(Math.Truncate(Math.Round(isa + (isa * 0.018000000000000002))))

        getshanthiannuityDJ()


        ' The yearly amount is annuityyly rounded. The other modes divide their annual figure by
        ' 2, 4 or 12 instalments. Math.Round uses banker's rounding by default, so 14752.5 becomes
        ' 14752.
        Dim xyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityyly)))
        Dim xhalfyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityhly / 2)))
        Dim xquarterlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityqly / 4)))
        Dim xmonthlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityecs / 12)))

        xSA = ia_inamount
        xYA = xyearlypremium
        xHA = xhalfyearlypremium
        xQA = xquarterlypremium
        xMA = xmonthlypremium


    End Sub

    ''' <summary>
    ''' Same flow as the joint version, except that sage_jointlife is copied from txtAge rather than
    ''' txtJAge.
    ''' </summary>
    Private Sub DeferredAnnuitySingle()

        isa = Convert.ToInt32(txtSA.Text.ToString)
        Dim isa_tm As Integer = CInt(Math.Truncate(Math.Round((1.018 * isa))))

        sage = txtAge.Text.ToString
        sage_jointlife = txtAge.Text.ToString
        sdeferment_term = txtTerm.Text.ToString


        Dim ia_inamount As Integer =
            CInt(Math.Truncate(Math.Round(isa + (isa * 0.018000000000000002))))

        getshanthiannuityDS()


        Dim xyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityyly)))
        Dim xhalfyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityhly / 2)))
        Dim xquarterlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityqly / 4)))
        Dim xmonthlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityecs / 12)))

        xSA = ia_inamount
        xYA = xyearlypremium
        xHA = xhalfyearlypremium
        xQA = xquarterlypremium
        xMA = xmonthlypremium


    End Sub

    ''' <summary>
    ''' getshanthiannuityIS reads aopt2 as set by Button4_Click. sdeferment_term is stored here, but
    ''' that method fixes the term at 1 itself.
    ''' </summary>
    Private Sub ImmediateAnnuitySingle()

        isa = Convert.ToInt32(txtSA.Text.ToString)
        Dim isa_tm As Integer = CInt(Math.Truncate(Math.Round((1.018 * isa))))

        sage = txtAge.Text.ToString
        sage_jointlife = txtJAge.Text.ToString
        sdeferment_term = txtTerm.Text.ToString


        Dim ia_inamount As Integer =
            CInt(Math.Truncate(Math.Round(isa + (isa * 0.018000000000000002))))

        getshanthiannuityIS()


        Dim xyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityyly)))
        Dim xhalfyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityhly / 2)))
        Dim xquarterlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityqly / 4)))
        Dim xmonthlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityecs / 12)))

        xSA = ia_inamount
        xYA = xyearlypremium
        xHA = xhalfyearlypremium
        xQA = xquarterlypremium
        xMA = xmonthlypremium


    End Sub

    ''' <summary>
    ''' Follows the same steps as the other three methods and reads the four annuity fields after
    ''' getshanthiannuityIJ has run.
    ''' </summary>
    Private Sub ImmediateAnnuityJoin()

        isa = Convert.ToInt32(txtSA.Text.ToString)
        Dim isa_tm As Integer = CInt(Math.Truncate(Math.Round((1.018 * isa))))

        sage = txtAge.Text.ToString
        sage_jointlife = txtJAge.Text.ToString
        sdeferment_term = txtTerm.Text.ToString


        Dim ia_inamount As Integer =
            CInt(Math.Truncate(Math.Round(isa + (isa * 0.018000000000000002))))

        getshanthiannuityIJ()


        Dim xyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityyly)))
        Dim xhalfyearlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityhly / 2)))
        Dim xquarterlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityqly / 4)))
        Dim xmonthlypremium As Integer = CInt(Math.Truncate(Math.Round(annuityecs / 12)))

        xSA = ia_inamount
        xYA = xyearlypremium
        xHA = xhalfyearlypremium
        xQA = xquarterlypremium
        xMA = xmonthlypremium

    End Sub


    ''' <summary>
    ''' Looks up one yearly rate, ytbp, for the age and deferment term. It derives the half-yearly,
    ''' quarterly and monthly rates from ytbp by percentage reductions, adds a sum-dependent
    ''' addition, and multiplies each rate by the sum in thousands.
    ''' </summary>
    Private Sub getshanthiannuityDS()

        Dim earlypremium As Double
        Dim sa_value As Double
        Dim calculatedpremium As Double

        ' This plan code is the third argument to dgetSTBP and is the only one set in this method.
        dplan_no_y = 1257.1

        iage = Convert.ToInt32(sage)
        iterm = Convert.ToInt32(sdeferment_term)

        ytbp = dgetSTBP(iage, iterm, dplan_no_y)

        ' Sum bands, each adding to the yearly, half-yearly, quarterly and monthly rate in turn:
        ' 500000–999999 adds 1.5/1.4/1.35/1.3, 1M–2.5M adds 2.1/2.0/1.95/1.9, 2.5M–5M adds
        ' 2.45/2.35/2.3/2.25, 5M–10M adds 2.6/2.5/2.45/2.4, and above 10M adds 2.7/2.6/2.55/2.5.
        ' The half-yearly rate also loses 2% of ytbp and the quarterly rate 3%.
        If isa >= 500000 And isa < 1000000 Then
            rebate1 = 1.5
            yrebatetbp = ytbp + rebate1
            rebate1 = 1.4
            hrebatetbp = ytbp + rebate1 - (((ytbp) * 2) / 100)
            rebate1 = 1.35
            qrebatetbp = ytbp + rebate1 - (((ytbp) * 3) / 100)
            rebate1 = 1.3
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            ' Each rebate field is overwritten step by step, so it ends holding the monthly
            ' addition. sa_value carries that addition down to where the monthly rate is built.
            sa_value = rebate1

        ElseIf isa >= 1000000 And isa < 2500000 Then
            rebate2 = 2.1
            yrebatetbp = ytbp + rebate2
            rebate2 = 2.0
            hrebatetbp = ytbp + rebate2 - (((ytbp) * 2) / 100)
            rebate2 = 1.95
            qrebatetbp = ytbp + rebate2 - (((ytbp) * 3) / 100)
            rebate2 = 1.9
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate2
        ElseIf isa >= 2500000 And isa < 5000000 Then
            rebate3 = 2.45
            yrebatetbp = ytbp + rebate3
            rebate3 = 2.35
            hrebatetbp = ytbp + rebate3 - (((ytbp) * 2) / 100)
            rebate3 = 2.3
            qrebatetbp = ytbp + rebate3 - (((ytbp) * 3) / 100)
            rebate3 = 2.25
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate3
        Else
            If isa >= 5000000 And isa < 10000000 Then
                rebate4 = 2.6
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.5
                hrebatetbp = ytbp + rebate4 - (((ytbp) * 2) / 100)
                rebate4 = 2.45
                qrebatetbp = ytbp + rebate4 - (((ytbp) * 3) / 100)
                rebate4 = 2.4

            ElseIf isa > 10000000 Then
                rebate4 = 2.7
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.6
                hrebatetbp = ytbp + rebate4 - (((ytbp) * 2) / 100)
                rebate4 = 2.55
                qrebatetbp = ytbp + rebate4 - (((ytbp) * 3) / 100)
                rebate4 = 2.5
            Else
                yrebatetbp = ytbp
                hrebatetbp = ytbp - (((ytbp) * 2) / 100)
                qrebatetbp = ytbp - (((ytbp) * 3) / 100)
                earlypremium = ((ytbp * 4) / 100)
                calculatedpremium = ytbp
                mrebatetbp = calculatedpremium - earlypremium
                sa_value = isa / 1000
                annuityyly = yrebatetbp * sa_value
                annuityhly = hrebatetbp * sa_value
                annuityqly = qrebatetbp * sa_value
                annuityecs = mrebatetbp * sa_value
                ' Setting rebate4 to 0 makes the shared lines after the inner If add nothing to
                ' the monthly rate for this case.
                rebate4 = 0

            End If
            ' This is shared by all sums from 5,000,000 up. The 4% monthly reduction is
            ' recomputed, and sa_value takes the last rebate4 value as the monthly addition.
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate4

        End If

        ' sa_value still holds the monthly addition here. The monthly rate is ytbp plus that
        ' addition, minus 4% of ytbp.
        calculatedpremium = calculatedpremium + sa_value

        mrebatetbp = calculatedpremium - earlypremium

        ' sa_value is reused as the sum in thousands. Example: isa 600000 and ytbp 100 give rates
        ' 101.5, 99.4, 98.35 and 97.3. Times 600 these are 60900, 59640, 59010 and 58380, which
        ' the caller turns into 60900, 29820, 14752 and 4865.
        sa_value = isa / 1000
        annuityyly = yrebatetbp * sa_value
        annuityhly = hrebatetbp * sa_value
        annuityqly = qrebatetbp * sa_value
        annuityecs = mrebatetbp * sa_value

        TB850_Y = ytbp
        TB850_H = htbp
        TB850_Q = qtbp
        TB850_M = mtbp
    End Sub

    ''' <summary>
    ''' Uses the same band and percentage arithmetic as getshanthiannuityDS. Only the rate lookup
    ''' differs: the joint age selects which lookup function supplies the yearly rate.
    ''' </summary>
    Private Sub getshanthiannuityDJ()

        Dim earlypremium As Double
        Dim sa_value As Double
        Dim calculatedpremium As Double
        Dim tbp As Double = 0
        dplan_no_y = 2256.1

        iage = Convert.ToInt32(sage)
        iage_jointlife = Convert.ToInt32(sage_jointlife)
        iterm = Convert.ToInt32(sdeferment_term)
        ' val is the joint age minus 30. Joint ages 30 to 85 map to cases 0 to 55; for example, 45
        ' gives case 15 and dgetSDTBPFFi. Any other joint age matches no case, so tbp stays 0 and
        ' every rate is just the band addition.
        Dim val = iage_jointlife - 30

        Select Case val
            Case 0
                tbp = dgetSDTBPTZ(iage, iterm, dplan_no_y)
            Case 1
                tbp = dgetSDTBPTO(iage, iterm, dplan_no_y)
            Case 2
                tbp = dgetSDTBPTT(iage, iterm, dplan_no_y)
            Case 3
                tbp = dgetSDTBPTTh(iage, iterm, dplan_no_y)
            Case 4
                tbp = dgetSDTBPTF(iage, iterm, dplan_no_y)
            Case 5
                tbp = dgetSDTBPTFi(iage, iterm, dplan_no_y)
            Case 6
                tbp = dgetSDTBPTS(iage, iterm, dplan_no_y)
            Case 7
                tbp = dgetSDTBPTSe(iage, iterm, dplan_no_y)
            Case 8
                tbp = dgetSDTBPTE(iage, iterm, dplan_no_y)
            Case 9
                tbp = dgetSDTBPTN(iage, iterm, dplan_no_y)
            Case 10
                tbp = dgetSDTBPFZ(iage, iterm, dplan_no_y)
            Case 11
                tbp = dgetSDTBPFO(iage, iterm, dplan_no_y)
            Case 12
                tbp = dgetSDTBPFT(iage, iterm, dplan_no_y)
            Case 13
                tbp = dgetSDTBPFTh(iage, iterm, dplan_no_y)
            Case 14
                tbp = dgetSDTBPFF(iage, iterm, dplan_no_y)
            Case 15
                tbp = dgetSDTBPFFi(iage, iterm, dplan_no_y)
            Case 16
                tbp = dgetSDTBPFS(iage, iterm, dplan_no_y)
            Case 17
                tbp = dgetSDTBPFSe(iage, iterm, dplan_no_y)
            Case 18
                tbp = dgetSDTBPFE(iage, iterm, dplan_no_y)
            Case 19
                tbp = dgetSDTBPFN(iage, iterm, dplan_no_y)
            Case 20
                tbp = dgetSDTBPFiZ(iage, iterm, dplan_no_y)
            Case 21
                tbp = dgetSDTBPFiO(iage, iterm, dplan_no_y)
            Case 22
                tbp = dgetSDTBPFiT(iage, iterm, dplan_no_y)
            Case 23
                tbp = dgetSDTBPFiTh(iage, iterm, dplan_no_y)
            Case 24
                tbp = dgetSDTBPFiF(iage, iterm, dplan_no_y)
            Case 25
                tbp = dgetSDTBPFiFi(iage, iterm, dplan_no_y)
            Case 26
                tbp = dgetSDTBPFiS(iage, iterm, dplan_no_y)
            Case 27
                tbp = dgetSDTBPFiSe(iage, iterm, dplan_no_y)
            Case 28
                tbp = dgetSDTBPFiE(iage, iterm, dplan_no_y)
            Case 29
                tbp = dgetSDTBPFiN(iage, iterm, dplan_no_y)
            Case 30
                tbp = dgetSDTBPSZ(iage, iterm, dplan_no_y)
            Case 31
                tbp = dgetSDTBPSO(iage, iterm, dplan_no_y)
            Case 32
                tbp = dgetSDTBPST(iage, iterm, dplan_no_y)
            Case 33
                tbp = dgetSDTBPSTh(iage, iterm, dplan_no_y)
            Case 34
                tbp = dgetSDTBPSF(iage, iterm, dplan_no_y)
            Case 35
                tbp = dgetSDTBPSFi(iage, iterm, dplan_no_y)
            Case 36
                tbp = dgetSDTBPSS(iage, iterm, dplan_no_y)
            Case 37
                tbp = dgetSDTBPSSe(iage, iterm, dplan_no_y)
            Case 38
                tbp = dgetSDTBPSE(iage, iterm, dplan_no_y)
            Case 39
                tbp = dgetSDTBPSN(iage, iterm, dplan_no_y)
            Case 40
                tbp = dgetSDTBPSeZ(iage, iterm, dplan_no_y)
            Case 41
                tbp = dgetSDTBPSeO(iage, iterm, dplan_no_y)
            Case 42
                tbp = dgetSDTBPSeT(iage, iterm, dplan_no_y)
            Case 43
                tbp = dgetSDTBPSeTh(iage, iterm, dplan_no_y)
            Case 44
                tbp = dgetSDTBPSeF(iage, iterm, dplan_no_y)
            Case 45
                tbp = dgetSDTBPSeFi(iage, iterm, dplan_no_y)
            Case 46
                tbp = dgetSDTBPSeS(iage, iterm, dplan_no_y)
            Case 47
                tbp = dgetSDTBPSeSe(iage, iterm, dplan_no_y)
            Case 48
                tbp = dgetSDTBPSeE(iage, iterm, dplan_no_y)
            Case 49
                tbp = dgetSDTBPSeN(iage, iterm, dplan_no_y)
            Case 50
                tbp = dgetSDTBPEZ(iage, iterm, dplan_no_y)
            Case 51
                tbp = dgetSDTBPEO(iage, iterm, dplan_no_y)
            Case 52
                tbp = dgetSDTBPET(iage, iterm, dplan_no_y)
            Case 53
                tbp = dgetSDTBPETh(iage, iterm, dplan_no_y)
            Case 54
                tbp = dgetSDTBPEF(iage, iterm, dplan_no_y)
            Case 55
                tbp = dgetSDTBPEFi(iage, iterm, dplan_no_y)
        End Select

        ' From here on the steps match getshanthiannuityDS line for line, working on this
        ' looked-up rate.
        ytbp = tbp


        ' Uses the same band table as the single-life deferred method. The rebate field ends
        ' holding the monthly addition, and sa_value carries it down.
        If isa >= 500000 And isa < 1000000 Then
            rebate1 = 1.5
            yrebatetbp = ytbp + rebate1
            rebate1 = 1.4
            hrebatetbp = ytbp + rebate1 - (((ytbp) * 2) / 100)
            rebate1 = 1.35
            qrebatetbp = ytbp + rebate1 - (((ytbp) * 3) / 100)
            rebate1 = 1.3
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate1

        ElseIf isa >= 1000000 And isa < 2500000 Then
            rebate2 = 2.1
            yrebatetbp = ytbp + rebate2
            rebate2 = 2.0
            hrebatetbp = ytbp + rebate2 - (((ytbp) * 2) / 100)
            rebate2 = 1.95
            qrebatetbp = ytbp + rebate2 - (((ytbp) * 3) / 100)
            rebate2 = 1.9
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate2
        ElseIf isa >= 2500000 And isa < 5000000 Then
            rebate3 = 2.45
            yrebatetbp = ytbp + rebate3
            rebate3 = 2.35
            hrebatetbp = ytbp + rebate3 - (((ytbp) * 2) / 100)
            rebate3 = 2.3
            qrebatetbp = ytbp + rebate3 - (((ytbp) * 3) / 100)
            rebate3 = 2.25
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate3
        Else
            If isa >= 5000000 And isa < 10000000 Then
                rebate4 = 2.6
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.5
                hrebatetbp = ytbp + rebate4 - (((ytbp) * 2) / 100)
                rebate4 = 2.45
                qrebatetbp = ytbp + rebate4 - (((ytbp) * 3) / 100)
                rebate4 = 2.4

            ElseIf isa > 10000000 Then
                rebate4 = 2.7
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.6
                hrebatetbp = ytbp + rebate4 - (((ytbp) * 2) / 100)
                rebate4 = 2.55
                qrebatetbp = ytbp + rebate4 - (((ytbp) * 3) / 100)
                rebate4 = 2.5
            Else
                yrebatetbp = ytbp
                hrebatetbp = ytbp - (((ytbp) * 2) / 100)
                qrebatetbp = ytbp - (((ytbp) * 3) / 100)
                earlypremium = ((ytbp * 4) / 100)
                calculatedpremium = ytbp
                mrebatetbp = calculatedpremium - earlypremium
                sa_value = isa / 1000
                annuityyly = yrebatetbp * sa_value
                annuityhly = hrebatetbp * sa_value
                annuityqly = qrebatetbp * sa_value
                annuityecs = mrebatetbp * sa_value
                rebate4 = 0

            End If
            earlypremium = ((ytbp * 4) / 100)
            calculatedpremium = ytbp
            sa_value = rebate4

        End If

        ' The monthly rate is the yearly rate plus the monthly addition, minus 4% of the yearly
        ' rate.
        calculatedpremium = calculatedpremium + sa_value

        mrebatetbp = calculatedpremium - earlypremium

        ' The annuity fields are rates times the sum in thousands; for example, isa 1,000,000
        ' multiplies each rate by 1000.
        sa_value = isa / 1000
        annuityyly = yrebatetbp * sa_value
        annuityhly = hrebatetbp * sa_value
        annuityqly = qrebatetbp * sa_value
        annuityecs = mrebatetbp * sa_value

        TB850_Y = ytbp
        TB850_H = htbp
        TB850_Q = qtbp
        TB850_M = mtbp
    End Sub



    ''' <summary>
    ''' Unlike the deferred methods, this looks up a separate rate for each payment mode, with the
    ''' term fixed at 1. The band addition goes straight onto each rate, with no percentage
    ''' reduction.
    ''' </summary>
    Private Sub getshanthiannuityIS()

        Dim sa_value As Double
        Dim calculatedpremium As Double
        Dim tbp As Double = 0

        iage = Convert.ToInt32(sage)

        ' Each option index 0 to 6 selects four plan codes, and the monthly code passes through
        ' tbp into dplan_no_m. An index outside 0 to 6 matches no case, so dplan_no_m becomes 0
        ' and the other plan fields and iterm keep their earlier values.
        Select Case aopt2

            Case 0
                iterm = 1
                dplan_no_y = 1256.1
                dplan_no_h = 1256.2
                dplan_no_q = 1256.4
                tbp = 1256.12
            Case 1
                iterm = 1
                dplan_no_y = 2256.1
                dplan_no_h = 2256.2
                dplan_no_q = 2256.4
                tbp = 2256.12

            Case 2
                iterm = 1
                dplan_no_y = 3256.1
                dplan_no_h = 3256.2
                dplan_no_q = 3256.4
                tbp = 3256.12

            Case 3
                iterm = 1
                dplan_no_y = 4256.1
                dplan_no_h = 4256.2
                dplan_no_q = 4256.4
                tbp = 4256.12

            Case 4
                iterm = 1
                dplan_no_y = 5256.1
                dplan_no_h = 5256.2
                dplan_no_q = 5256.4
                tbp = 5256.12

            Case 5
                iterm = 1
                dplan_no_y = 6256.1
                dplan_no_h = 6256.2
                dplan_no_q = 6256.4
                tbp = 6256.12

            Case 6
                iterm = 1
                dplan_no_y = 7256.1
                dplan_no_h = 7256.2
                dplan_no_q = 7256.4
                tbp = 7256.12


        End Select

        dplan_no_m = tbp

        ' There are four lookups with the same age and term, one per payment mode, and each feeds
        ' its own rebated rate below.
        ytbp = dgetSTBP(iage, iterm, dplan_no_y)
        htbp = dgetSTBP(iage, iterm, dplan_no_h)
        qtbp = dgetSTBP(iage, iterm, dplan_no_q)
        mtbp = dgetSTBP(iage, iterm, dplan_no_m)

        ' Uses the same sum bands as the deferred methods, but each mode's addition is added to
        ' that mode's own rate. Example: isa 1,000,000 and ytbp 80 give 82.1, times 1000 is 82100
        ' yearly.
        If isa >= 500000 And isa < 1000000 Then
            rebate1 = 1.5
            yrebatetbp = ytbp + rebate1
            rebate1 = 1.4
            hrebatetbp = htbp + rebate1
            rebate1 = 1.35
            qrebatetbp = qtbp + rebate1
            rebate1 = 1.3
            calculatedpremium = mtbp
            sa_value = rebate1

        ElseIf isa >= 1000000 And isa < 2500000 Then
            rebate2 = 2.1
            yrebatetbp = ytbp + rebate2
            rebate2 = 2.0
            hrebatetbp = htbp + rebate2
            rebate2 = 1.95
            qrebatetbp = qtbp + rebate2
            rebate2 = 1.9
            calculatedpremium = mtbp
            sa_value = rebate2
        ElseIf isa >= 2500000 And isa < 5000000 Then
            rebate3 = 2.45
            yrebatetbp = ytbp + rebate3
            rebate3 = 2.35
            hrebatetbp = htbp + rebate3
            rebate3 = 2.3
            qrebatetbp = qtbp + rebate3
            rebate3 = 2.25
            calculatedpremium = mtbp
            sa_value = rebate3
        Else
            If isa >= 5000000 And isa < 10000000 Then
                rebate4 = 2.6
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.5
                hrebatetbp = htbp + rebate4
                rebate4 = 2.45
                qrebatetbp = qtbp + rebate4
                rebate4 = 2.4

            ElseIf isa > 10000000 Then
                rebate4 = 2.7
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.6
                hrebatetbp = htbp + rebate4
                rebate4 = 2.55
                qrebatetbp = qtbp + rebate4
                rebate4 = 2.5
            Else
                ' Sums below 500000, or exactly 10,000,000, use the looked-up rates unchanged.
                ' rebate4 is set to 0, so the shared tail adds nothing to mtbp.
                yrebatetbp = ytbp
                hrebatetbp = htbp
                qrebatetbp = qtbp
                calculatedpremium = mtbp
                mrebatetbp = calculatedpremium
                sa_value = isa / 1000
                annuityyly = yrebatetbp * sa_value
                annuityhly = hrebatetbp * sa_value
                annuityqly = qrebatetbp * sa_value
                annuityecs = mrebatetbp * sa_value
                rebate4 = 0

            End If
            calculatedpremium = mtbp
            sa_value = rebate4

        End If

        ' The monthly rate is mtbp plus the monthly addition. Example: mtbp 7 in the 1M band gives
        ' 8.9, times 1000 is 8900, which the caller divides by 12 and rounds to 742.
        calculatedpremium = calculatedpremium + sa_value

        mrebatetbp = calculatedpremium

        sa_value = isa / 1000
        annuityyly = yrebatetbp * sa_value
        annuityhly = hrebatetbp * sa_value
        annuityqly = qrebatetbp * sa_value
        annuityecs = mrebatetbp * sa_value

        TB850_Y = ytbp
        TB850_H = htbp
        TB850_Q = qtbp
        TB850_M = mtbp
    End Sub

End Class
