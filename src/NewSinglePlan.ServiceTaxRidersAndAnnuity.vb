' Fills the form's per-mode rider premium boxes from calculator routines, recomputes the tax
' figure for each payment mode, and works out annuity payouts. The modes are yearly, half-yearly,
' quarterly, ECS and single. The checkbox handlers follow a fixed order: first fill or zero the
' rider boxes, then call ServiceTax, which reads every rider box back, then call duTotal. Running
' ServiceTax before the boxes are filled would leave the tax on old amounts. The annuity panel is
' shown and hidden by moving it on or off the visible area, and its payout boxes are filled when
' an annuity type is chosen.
Imports System.Data.SQLite
Imports Microsoft.Win32

Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds each mode's tax as Math.Round(sum of that mode's seven rider and base amounts plus
    ''' PolFeesAmt, times a plan-dependent rate). For example, yearly base 10000 and term rider 500
    ''' at a rate of 0.0375 gives 10500 × 0.0375 = 393.75, which rounds to 394. Math.Round defaults
    ''' to rounding halves to even.
    ''' </summary>
    Private Sub ServiceTax()
        Dim BsaAmt As Integer = 0
        Dim AsaAmt As Integer = 0
        Dim TermRideprm As Integer = 0
        Dim CirRideprm As Integer = 0
        Dim AeRideprm As Integer = 0
        Dim PwbRidePrm As Integer = 0
        Dim AdsaRidePrm As Integer = 0
        Dim PolFeesAmt As Integer = 0
        Dim ServiceTaxPer As Double

        ServiceTaxPer = 0
        Dim a As Integer
        a = Val(txtPlan.Text)
        ' Plans 822, 823 and 905 share one rate, 189 has its own, and every other plan number,
        ' including 0 from a blank box, takes the default.
        If a = 822 Or a = 823 Or a = 905 Then
            ServiceTaxPer = Common.Only_FiserYear_Tax822

        ElseIf a = 189 Then
            ServiceTaxPer = Common.Only_FirstYear_Tax189
        Else
            ServiceTaxPer = Common.Only_FirstYear_Tax

        End If
        '-----------------------------Yearly---------------->
        If txtYlyBSA.Text = "" Then
            txtYlyBSA.Text = "0"
            BsaAmt = Val(txtYlyBSA.Text)
        Else
            BsaAmt = Val(txtYlyBSA.Text)
        End If

        If txtYlyASA.Text = "" Then
            txtYlyASA.Text = "0"
            AsaAmt = Val(txtYlyASA.Text)
        Else
            AsaAmt = Val(txtYlyASA.Text)
        End If

        If txtYlyTR.Text = "" Then
            txtYlyTR.Text = "0"
            TermRideprm = Val(txtYlyTR.Text)
        Else
            TermRideprm = Val(txtYlyTR.Text)
        End If

        If txtYlyCIR.Text = "" Then
            txtYlyCIR.Text = "0"
            CirRideprm = Val(txtYlyCIR.Text)
        Else
            CirRideprm = Val(txtYlyCIR.Text)
        End If

        If txtYlyAE.Text = "" Then
            txtYlyAE.Text = "0"
            AeRideprm = Val(txtYlyAE.Text)
        Else
            AeRideprm = Val(txtYlyAE.Text)
        End If
        If txtYlyPWB.Text = "" Then
            txtYlyPWB.Text = "0"
            PwbRidePrm = Val(txtYlyPWB.Text)
        Else
            PwbRidePrm = Val(txtYlyPWB.Text)
        End If
        If txtYlyAD.Text = "" Then
            txtYlyAD.Text = "0"
            AdsaRidePrm = Val(txtYlyAD.Text)
        Else
            AdsaRidePrm = Val(txtYlyAD.Text)
        End If

        ' Str puts a leading space before a non-negative number, so 394 is shown as " 394".
        txtYlyST.Text = Str(Math.Round((BsaAmt + AsaAmt + TermRideprm + CirRideprm + AeRideprm + PwbRidePrm + AdsaRidePrm + PolFeesAmt) * ServiceTaxPer))

        '-------------------Hly--------------------'
        If txtHlyBSA.Text = "" Then
            txtHlyBSA.Text = "0"
            BsaAmt = Val(txtHlyBSA.Text)
        Else
            BsaAmt = Val(txtHlyBSA.Text)
        End If

        If txtHlyASA.Text = "" Then
            txtHlyASA.Text = "0"
            AsaAmt = Val(txtHlyASA.Text)
        Else
            AsaAmt = Val(txtHlyASA.Text)
        End If

        If txtHlyTR.Text = "" Then
            txtHlyTR.Text = "0"
            TermRideprm = Val(txtHlyTR.Text)
        Else
            TermRideprm = Val(txtHlyTR.Text)
        End If

        If txtHlyCIR.Text = "" Then
            txtHlyCIR.Text = "0"
            CirRideprm = Val(txtHlyCIR.Text)
        Else
            CirRideprm = Val(txtHlyCIR.Text)
        End If

        If txtHlyAE.Text = "" Then
            txtHlyAE.Text = "0"
            AeRideprm = Val(txtHlyAE.Text)
        Else
            AeRideprm = Val(txtHlyAE.Text)
        End If
        If txtHlyPWB.Text = "" Then
            txtHlyPWB.Text = "0"
            PwbRidePrm = Val(txtHlyPWB.Text)
        Else
            PwbRidePrm = Val(txtHlyPWB.Text)
        End If
        If txtHlyAD.Text = "" Then
            txtHlyAD.Text = "0"
            AdsaRidePrm = Val(txtHlyAD.Text)
        Else
            AdsaRidePrm = Val(txtHlyAD.Text)
        End If

        txtHlyST.Text = Str(Math.Round((BsaAmt + AsaAmt + TermRideprm + CirRideprm + AeRideprm + PwbRidePrm + AdsaRidePrm + PolFeesAmt) * ServiceTaxPer))

        '-----Qlly---'
        If txtQlyBSA.Text = "" Then
            txtQlyBSA.Text = "0"
            BsaAmt = Val(txtQlyBSA.Text)
        Else
            BsaAmt = Val(txtQlyBSA.Text)
        End If

        If txtQlyASA.Text = "" Then
            txtQlyASA.Text = "0"
            AsaAmt = Val(txtQlyASA.Text)
        Else
            AsaAmt = Val(txtQlyASA.Text)
        End If

        If txtQlyTR.Text = "" Then
            txtQlyTR.Text = "0"
            TermRideprm = Val(txtQlyTR.Text)
        Else
            TermRideprm = Val(txtQlyTR.Text)
        End If

        If txtQlyCIR.Text = "" Then
            txtQlyCIR.Text = "0"
            CirRideprm = Val(txtQlyCIR.Text)
        Else
            CirRideprm = Val(txtQlyCIR.Text)
        End If

        If txtQlyAE.Text = "" Then
            txtQlyAE.Text = "0"
            AeRideprm = Val(txtQlyAE.Text)
        Else
            AeRideprm = Val(txtQlyAE.Text)
        End If
        If txtQlyPWB.Text = "" Then
            txtQlyPWB.Text = "0"
            PwbRidePrm = Val(txtQlyPWB.Text)
        Else
            PwbRidePrm = Val(txtQlyPWB.Text)
        End If
        If txtQlyAD.Text = "" Then
            txtQlyAD.Text = "0"
            AdsaRidePrm = Val(txtQlyAD.Text)
        Else
            AdsaRidePrm = Val(txtQlyAD.Text)
        End If

        txtQlyST.Text = Str(Math.Round((BsaAmt + AsaAmt + TermRideprm + CirRideprm + AeRideprm + PwbRidePrm + AdsaRidePrm + PolFeesAmt) * ServiceTaxPer))

        '-----Ecs---'
        If txtEcsBSA.Text = "" Then
            txtEcsBSA.Text = "0"
            BsaAmt = Val(txtEcsBSA.Text)
        Else
            BsaAmt = Val(txtEcsBSA.Text)
        End If

        If txtEcsASA.Text = "" Then
            txtEcsASA.Text = "0"
            AsaAmt = Val(txtEcsASA.Text)
        Else
            AsaAmt = Val(txtEcsASA.Text)
        End If

        If txtEcsTR.Text = "" Then
            txtEcsTR.Text = "0"
            TermRideprm = Val(txtEcsTR.Text)
        Else
            TermRideprm = Val(txtEcsTR.Text)
        End If

        If txtEcsCIR.Text = "" Then
            txtEcsCIR.Text = "0"
            CirRideprm = Val(txtEcsCIR.Text)
        Else
            CirRideprm = Val(txtEcsCIR.Text)
        End If

        If txtEcsAE.Text = "" Then
            txtEcsAE.Text = "0"
            AeRideprm = Val(txtEcsAE.Text)
        Else
            AeRideprm = Val(txtEcsAE.Text)
        End If

        If txtEcsPWB.Text = "" Then
            txtEcsPWB.Text = "0"
            PwbRidePrm = Val(txtEcsPWB.Text)
        Else
            PwbRidePrm = Val(txtEcsPWB.Text)
        End If
        If txtEcsAD.Text = "" Then
            txtEcsAD.Text = "0"
            AdsaRidePrm = Val(txtEcsAD.Text)
        Else
            AdsaRidePrm = Val(txtEcsAD.Text)
        End If

        txtEcsST.Text = Str(Math.Round((BsaAmt + AsaAmt + TermRideprm + CirRideprm + AeRideprm + PwbRidePrm + AdsaRidePrm + PolFeesAmt) * ServiceTaxPer))
        '-----Sgl---'
        If txtSglBSA.Text = "" Then
            txtSglBSA.Text = "0"
            BsaAmt = Val(txtSglBSA.Text)
        Else
            BsaAmt = Val(txtSglBSA.Text)
        End If

        If txtSglASA.Text = "" Then
            txtSglASA.Text = "0"
            AsaAmt = Val(txtSglASA.Text)
        Else
            AsaAmt = Val(txtSglASA.Text)
        End If

        If txtSglTR.Text = "" Then
            txtSglTR.Text = "0"
            TermRideprm = Val(txtSglTR.Text)
        Else
            TermRideprm = Val(txtSglTR.Text)
        End If

        If txtSglCIR.Text = "" Then
            txtSglCIR.Text = "0"
            CirRideprm = Val(txtSglCIR.Text)
        Else
            CirRideprm = Val(txtSglCIR.Text)
        End If

        If txtSglAE.Text = "" Then
            txtSglAE.Text = "0"
            AeRideprm = Val(txtSglAE.Text)
        Else
            AeRideprm = Val(txtSglAE.Text)
        End If
        If txtSglPWB.Text = "" Then
            txtSglPWB.Text = "0"
            PwbRidePrm = Val(txtSglPWB.Text)
        Else
            PwbRidePrm = Val(txtSglPWB.Text)
        End If
        If txtSglAD.Text = "" Then
            txtSglAD.Text = "0"
            AdsaRidePrm = Val(txtSglAD.Text)
        Else
            AdsaRidePrm = Val(txtSglAD.Text)
        End If

        txtSglST.Text = Str(Math.Round((BsaAmt + AsaAmt + TermRideprm + CirRideprm + AeRideprm + PwbRidePrm + AdsaRidePrm + PolFeesAmt) * ServiceTaxPer))

    End Sub
#Region "DAB"
    ''' <summary>
    ''' Takes plan, age, term, premium-paying term and sum assured from the form and spreads the
    ''' calDAB result over the ASA boxes. The array slots map as 0 yearly, 1 half-yearly, 2
    ''' quarterly, 4 ECS, 6 single and 5 the sum-assured box. Slot 3 is not read here.
    ''' </summary>
    Private Sub DABamount()
        Dim PLAN As Integer
        Dim FirstAge As Integer
        Dim TERM As Integer
        Dim PPT As Integer
        Dim MODE As String
        Dim SA As Integer

        PLAN = Val(txtPlan.Text)
        FirstAge = Val(txtAge.Text)
        TERM = Val(CbTerm.Text)
        PPT = Val(CbPPT.Text)
        MODE = Mid(CbMode.Text, 1, 1)
        SA = Val(txtSA.Text)

        Dim arr() As Double
        arr = AllCal.calDAB(PLAN, FirstAge, TERM, PPT, SA)

        ' Assigning a Double to Text converts it with the current culture's formatting.
        txtYlyASA.Text = arr(0)
        txtHlyASA.Text = arr(1)
        txtQlyASA.Text = arr(2)
        txtEcsASA.Text = arr(4)
        txtSglASA.Text = arr(6)
        txtSaASA.Text = arr(5)
    End Sub
    Private Sub AD_DABamount()
        ' Cleared first so that, if calADDB throws, PremiumFigures.AD_SA is left at 0 rather than a value from
        ' an earlier quote.
        PremiumFigures.AD_SA = 0
        Dim PLAN As Integer
        Dim FirstAge As Integer
        Dim TERM As Integer
        Dim PPT As Integer
        Dim MODE As String
        Dim SA As Integer

        PLAN = Val(txtPlan.Text)
        FirstAge = Val(txtAge.Text)
        TERM = Val(CbTerm.Text)
        PPT = Val(CbPPT.Text)
        MODE = Mid(CbMode.Text, 1, 1)
        SA = Val(txtSA.Text)

        Dim arr() As Double
        ' Uses the same slot layout as DABamount, filling the AD boxes instead of the ASA boxes.
        arr = AllCal.calADDB(PLAN, FirstAge, TERM, PPT, SA)

        txtYlyAD.Text = arr(0)
        txtHlyAD.Text = arr(1)
        txtQlyAD.Text = arr(2)
        txtEcsAD.Text = arr(4)
        txtSglAD.Text = arr(6)
        txtSaAD.Text = arr(5)
        ' PremiumFigures.AD_SA follows whatever text was just placed in txtSaAD.
        PremiumFigures.AD_SA = txtSaAD.Text
    End Sub
#End Region
    ''' <summary>
    ''' Runs on every change of the check state. It resets both X fields first, whichever way the
    ''' box went.
    ''' </summary>
    Private Sub CheckAccSA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckAccSA.CheckedChanged
        X.AD_DB_845 = 0
        X.AD_DB_SA_845 = 0
        If CheckAccSA.Checked = True Then
            ' Unchecking CheckADSA keeps the two accident options from being selected together.
            ' Setting it raises that box's CheckedChanged event if its state actually changes.
            CheckADSA.Checked = False
            DABamount()
            ServiceTax()
            duTotal()
        Else
            ' Zeroing every ASA box before ServiceTax and duTotal removes this rider from the tax
            ' and total in all modes.
            txtYlyASA.Text = "0"
            txtHlyASA.Text = "0"
            txtQlyASA.Text = "0"
            txtEcsASA.Text = "0"
            txtSglASA.Text = "0"
            txtSaASA.Text = "0"
            ServiceTax()
            duTotal()
        End If

    End Sub

    ''' <summary>
    ''' Leaves the age-extra boxes unchanged when age or sum assured is blank. AgeExraAll takes SA
    ''' before ppt, unlike calDAB. Its slots 0 to 4 are yearly, half-yearly, quarterly, ECS and
    ''' single, and slot 5 is the rate.
    ''' </summary>
    Private Sub AgeExtraCal()
        Dim PLAN As Integer
        Dim FirstAge As Integer
        Dim SA As Integer
        Dim Term, ppt As Integer
        Dim arr() As Double

        If txtAge.Text = "" Then Exit Sub
        If txtSA.Text = "" Then Exit Sub
        PLAN = Val(txtPlan.Text)
        FirstAge = Val(txtAge.Text)
        Term = Val(CbTerm.Text)
        ppt = Val(CbPPT.Text)
        SA = Val(txtSA.Text)
        arr = AgeExtra.AgeExraAll(PLAN, FirstAge, Term, SA, ppt)
        txtYlyAE.Text = arr(0)
        txtHlyAE.Text = arr(1)
        txtQlyAE.Text = arr(2)
        txtEcsAE.Text = arr(3)
        txtSglAE.Text = arr(4)
        txtAgeExtraRate.Text = arr(5)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' With no base sum assured, toggling does nothing, not even zeroing the age-extra boxes on
        ' uncheck.
        If txtSaBSA.Text = "" Then Exit Sub
        If CheckBox1.Checked = True Then
            AgeExtraCal()
            ServiceTax()
            duTotal()
        Else
            txtYlyAE.Text = "0"
            txtHlyAE.Text = "0"
            txtQlyAE.Text = "0"
            txtEcsAE.Text = "0"
            txtSglAE.Text = "0"
            txtAgeExtraRate.Text = "0"
            ServiceTax()
            duTotal()
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Moving the panel to x = -1000 puts it outside the form's visible area, which hides it
        ' without changing Visible.
        AnnuPanel.Location = New Point(-1000, 207)
    End Sub

    Private Sub btnAnnuty_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnuty.Click
        ' Brings the panel back into view and blanks the four payout boxes, so figures from an
        ' earlier calculation are not shown.
        AnnuPanel.Location = New Point(19, 207)
        txtY.Text = ""
        txtH.Text = ""
        txtQ.Text = ""
        txtM.Text = ""
    End Sub

    Private Sub ComboAnnuityType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboAnnuityType.SelectedIndexChanged
        ' The first two characters of the selected annuity type are used as the option code passed
        ' to PensionFlow.
        If ComboAnnuityType.Text <> "" Then txtAnnuity.Text = Mid(ComboAnnuityType.Text, 1, 2)

        If txtPrm.Text = "" Then Exit Sub
        Dim PremiumAmt As Integer
        PremiumAmt = Val(txtPrm.Text)


        ' Plan 818 uses the amount in txtMat instead of the premium as the amount passed to
        ' PensionFlow.
        If txtPlan.Text = "818" Then
            If txtMat.Text = "" Then Exit Sub
            PremiumAmt = Val(txtMat.Text)
        End If

        If txtAge.Text = "" Then Exit Sub

        Dim ArrAmt() As Double
        ArrAmt = Nothing

        ' For plan 189 the annuity starts at the entered age. Other plans start at age plus term,
        ' so age 40 with a term of 20 passes 60.
        If txtPlan.Text = "189" Then
            ArrAmt = AllCal.PensionFlow(Val(txtAge.Text), Val(txtAnnuity.Text), PremiumAmt)
        Else
            ArrAmt = AllCal.PensionFlow(Val(txtAge.Text) + Val(CbTerm.Text), Val(txtAnnuity.Text), PremiumAmt)
        End If

        ' PensionFlow's slots 0 to 3 go to the yearly, half-yearly, quarterly and monthly payout
        ' boxes.
        txtY.Text = ArrAmt(0)
        txtH.Text = ArrAmt(1)
        txtQ.Text = ArrAmt(2)
        txtM.Text = ArrAmt(3)

    End Sub
    Function CD(ByVal a As String) As Double
        If a = "" Then a = "0"
        Return Convert.ToDouble(a)
    End Function
End Class
