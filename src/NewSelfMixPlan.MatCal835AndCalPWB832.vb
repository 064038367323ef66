' Works out proposer age from two dd/mm/yyyy text boxes, fills the premium, sum assured and
' maturity boxes, and computes the PWB rider for the plan selection form. Button4_Click is the
' main path: it reads the plan, age, term, premium-paying term and mode, then goes one of three
' ways by radio button (from sum assured, from premium, or from maturity). Each way calls an
' AllCal routine, copies fixed array slots into the boxes, then recalculates maturity and calls
' the rider, tax and total routines in that order. CalPWB832 writes the PWB boxes that
' CheckPWB_CheckedChanged adds to the totals.
Imports System.Text.RegularExpressions
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets txtAge from DOB and DOC. Both must be exactly dd/mm/yyyy, because the parts are cut at
    ''' fixed positions 1, 4 and 7. A day borrow counts as 30 days. If more than 5 months are left
    ''' over, the age is rounded up to the next year, but only when both ages are 19 or more.
    ''' Example: DOB 15/03/1990, DOC 10/01/2020 gives day 40-15=25, month 12-3=9, year 2019-1990=29.
    ''' Since 9&gt;5 the result is 30.
    ''' </summary>
    Private Sub calculateage()
        Dim prsdd As Integer
        Dim prsmm As Integer
        Dim prsyyyy As Integer
        Dim crdd As Integer
        Dim crmm As Integer
        Dim cryyyy As Integer
        Dim day1 As Integer
        Dim month1 As Integer
        Dim year1 As Integer
        prsdd = CType(Mid(DOB.Text, 1, 2), Integer)
        prsmm = CType(Mid(DOB.Text, 4, 2), Integer)
        prsyyyy = CType(Mid(DOB.Text, 7, 4), Integer)
        crdd = CType(Mid(DOC.Text, 1, 2), Integer)
        crmm = CType(Mid(DOC.Text, 4, 2), Integer)
        cryyyy = CType(Mid(DOC.Text, 7, 4), Integer)
        day1 = 0
        month1 = 0
        year1 = 0
        ' Borrows one month as 30 days when the current day is before the birth day.
        If crdd < prsdd Then
            crdd = crdd + 30
            crmm = crmm - 1
        End If
        day1 = crdd - prsdd

        ' Borrows a year when the month difference would be negative.
        If crmm < prsmm Then
            crmm = crmm + 12
            cryyyy = cryyyy - 1
        End If
        month1 = crmm - prsmm

        year1 = cryyyy - prsyyyy
        Dim ageyr As String = ""
        Dim ageyr1 As String = ""
        ageyr = year1.ToString
        If month1 <= 5 Then
            ageyr1 = year1.ToString
        Else
            Dim x1 As Double
            x1 = Val(year1) + 1
            ageyr1 = x1.ToString
        End If
        ' Under 19 on either count, the unrounded age is shown, so a young proposer is never
        ' rounded up.
        If ((Val(ageyr1) < 19) Or (Val(ageyr) < 19)) Then
            txtAge.Text = Val(ageyr)
            Exit Sub
        Else
            txtAge.Text = Val(ageyr1)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Keeps only the digits and returns them as a number, or 0 when there are none. Example: "Rs
    ''' 1,200" becomes "1200", so the result is 1200.
    ''' </summary>
    Public Function OnlyNumber(ByVal SendVal As String) As Double
        Dim NewVal As String
        OnlyNumber = 0
        NewVal = Regex.Replace(SendVal, "[^0-9]", "")
        If NewVal <> "" Then
            OnlyNumber = NewVal
        End If
    End Function

    ''' <summary>
    ''' Maturity for plan 835 from a starting NAV and a yearly growth percent. The premium in txtPrm
    ''' is scaled to a yearly amount by mode: H times 2, Q times 4, E times 12, and Y or S
    ''' unchanged. The result is round(yearly premium × Term / 10 × final NAV + txtSA). Example:
    ''' 1000 yearly, term 2, final NAV 11.025, sum assured 50000 gives 1000×2/10×11.025 = 2205, plus
    ''' 50000, which is 52205.
    ''' </summary>
    Private Function MatCal835(ByVal GrothSt As String, ByVal GrothPre As String, ByVal Term As Integer) As String
        MatCal835 = "0"

        Dim Mode As String
        Dim InitialNAV As Double
        Dim GrowthNAV As Double
        Dim TempAC As Double
        Dim TempNAV As Double
        Dim GNav As Double
        Mode = Mid(CbMode.Text, 1, 1)
        Dim TempPrm As Double
        Dim TempMat As String

        Dim i As Integer
        i = Term
        TempMat = txtPrm.Text
        InitialNAV = Val(GrothSt)
        GrowthNAV = Val(GrothPre)
        GNav = 0
        TempNAV = 0
        TempPrm = GrowthNAV / 100

        ' The loop runs Term times. Example: NAV 10, growth 5%, term 2 compounds
        ' twice, 10 to 10.5 to 11.025.
        For i = 1 To Term
            ' The NAV is rounded to 4 places before each year's growth, so each step compounds on
            ' the rounded figure.
            InitialNAV = Math.Round(CDec(InitialNAV), 4, MidpointRounding.AwayFromZero)
            TempNAV = InitialNAV
            GNav = InitialNAV * TempPrm
            InitialNAV = TempNAV + GNav
        Next

        If Mode = "Y" Then
            TempMat = TempMat
        End If
        If Mode = "H" Then
            TempMat = TempMat * 2
        End If
        If Mode = "Q" Then
            TempMat = TempMat * 4
        End If
        If Mode = "E" Then
            TempMat = TempMat * 12
        End If

        ' TempMat is a String, so the mode multiplications above rely on implicit numeric
        ' conversion of the text.
        TempMat = Math.Round(CDbl(TempMat) * Term / 10 * Val(InitialNAV) + Val(txtSA.Text))
        MatCal835 = TempMat
    End Function

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        MatValShow.Checked = True

        ''''''Public Variable set Start '''''
        X.AD_DB_845 = 0
        X.AD_DB_SA_845 = 0
        ''''''Public Variable set End '''''

        Dim Plan As Integer
        Dim Age As Integer
        Dim Term As Integer
        Dim PPT As Integer
        Dim Mode As String
        Dim SA As Integer
        Dim TR_SA As Integer
        Dim i As Integer
        Mode = Mid(CbMode.Text, 1, 1)

        Plan = Val(txtPlan.Text)
        Age = Val(txtAge.Text)
        Term = Val(CbTerm.Text)
        PPT = Val(CbPPT.Text)
        i = 0

        ' TP_Option defaults to 1 and is set to 1–4 only when ComboFor905 holds one of these exact
        ' texts.
        X.TP_Option = 1
        If ComboFor905.Text = "Option A (Single Premium)" Then
            X.TP_Option = 1
        End If
        If ComboFor905.Text = "Option B (Single Premium)" Then
            X.TP_Option = 2
        End If
        If ComboFor905.Text = "Option 1 (Limited Premium)" Then
            X.TP_Option = 3
        End If
        If ComboFor905.Text = "Option 2 (Limited Premium)" Then
            X.TP_Option = 4
        End If

        ' For plan 934 the survival-benefit choice raises Age by 20, 40, 60 or 80. Only the local
        ' Age passed to AllCal changes, not txtAge.
        If Plan = 934 Then
            If ComboFor834.Text = "No Survival Benefit" Then
                Age = Age + 20
            End If
            If ComboFor834.Text = "5% SA Every 5 Year" Then
                Age = Age + 40
            End If
            If ComboFor834.Text = "10% SA Every 5 Year" Then
                Age = Age + 60
            End If
            If ComboFor834.Text = "15% SA Every 5 Year" Then
                Age = Age + 80
            End If
        End If

        ' Sum-assured path. Slots 0, 1, 2, 4 and 5 of the result are the yearly, half-yearly,
        ' quarterly, ECS and single premiums, and slot 6 is the sum assured. Slot 3 is not read.
        If RadioSA.Checked = True Then

            If txtAge.Text = "" Then
                MsgBox("Proposer's Age blank.", MsgBoxStyle.Critical, m.strCompany)
                txtAge.Focus()
                Exit Sub
            End If

            If txtSA.Text = "" Then
                MsgBox("Sum Assured text blank.", MsgBoxStyle.Critical, m.strCompany)
                txtSA.Focus()
                Exit Sub
            End If

            SA = Val(txtSA.Text)

            Dim mat1 As Double
            Dim tp As Double
            Dim tl As Double
            Dim ba As Double
            Dim fb As Double
            Dim mat As Double()

            Dim total As Double()
            total = AllCal.Pre_Cal(Plan, Age, Term, PPT, SA)
            txtSA.Text = total(6)
            txtSaBSA.Text = total(6)
            txtYlyBSA.Text = total(0)
            txtHlyBSA.Text = total(1)
            txtQlyBSA.Text = total(2)
            txtEcsBSA.Text = total(4)
            txtSglBSA.Text = total(5)

            ' The mode is the first letter of CbMode. Any letter other than Y, H, Q, E or S leaves
            ' txtPrm as it was.
            If Mode = "Y" Then
                txtPrm.Text = total(0)
            End If
            If Mode = "H" Then
                txtPrm.Text = total(1)
            End If
            If Mode = "Q" Then
                txtPrm.Text = total(2)
            End If

            If Mode = "E" Then
                txtPrm.Text = total(4)
            End If

            If Mode = "S" Then
                txtPrm.Text = total(5)
            End If

            ba = Val(txtBonus.Text)
            fb = Val(txtFAB.Text)
            tl = Val(txtLoyal.Text)

            ' Maturity is recalculated from the sum assured in slot 6, with the bonus, FAB and
            ' loyalty boxes as rates. Slot 7 of the result is shown.
            mat = AllCal.calMt(Plan, Age, Term, PPT, total(6), ba, "Yes", fb, "Yes", tl, "Yes")
            txtMat.Text = CStr(mat(7))


            ' With CheckAccSA ticked and CheckADSA not ticked, DABamount runs twice on this path.
            If CheckAccSA.Checked = True Then
                DABamount()
            End If
            If CheckADSA.Checked = True Then
                AD_DABamount()
            Else
                DABamount()
            End If

            If CheckBox1.Checked = True Then
                AgeExtraCal()
            End If

            ' ServiceTax and duTotal come last so they see the premiums and rider amounts just
            ' set.
            ServiceTax()
            duTotal()

        End If

        ' Premium path. The entered premium goes in the SA variable and is passed to PCfromPR with
        ' the mode, which returns the same slot layout.
        If RadioPrm.Checked = True Then
            If txtAge.Text = "" Then
                MsgBox("Proposer's Age blank.", MsgBoxStyle.Critical, m.strCompany)
                txtAge.Focus()
                Exit Sub
            End If

            If txtPrm.Text = "" Then
                MsgBox("Premium text blank.", MsgBoxStyle.Critical, m.strCompany)
                txtPrm.Focus()
                Exit Sub
            End If

            SA = Val(txtPrm.Text)

            Dim mat1 As Double
            Dim tp As Double
            Dim tl As Double
            Dim ba As Double
            Dim fb As Double
            Dim task As Double()
            Dim task1 As Double()
            Dim task2 As Double()
            Dim task3 As Double()
            Dim task4 As Double()
            Dim mat As Double()
            Dim term1 As String
            Dim term2 As String

            Dim total2 As Double()
            total2 = AllCal.PCfromPR(Plan, Age, Term, PPT, SA, Mode)

            txtSA.Text = total2(6)
            txtSaBSA.Text = total2(6)
            txtYlyBSA.Text = total2(0)
            txtHlyBSA.Text = total2(1)
            txtQlyBSA.Text = total2(2)
            txtEcsBSA.Text = total2(4)
            txtSglBSA.Text = total2(5)

            If Mode = "Y" Then
                txtPrm.Text = total2(0)
            End If
            If Mode = "H" Then
                txtPrm.Text = total2(1)
            End If
            If Mode = "Q" Then
                txtPrm.Text = total2(2)
            End If

            If Mode = "E" Then
                txtPrm.Text = total2(4)
            End If

            If Mode = "S" Then
                txtPrm.Text = total2(5)
            End If

            ba = Val(txtBonus.Text)
            fb = Val(txtFAB.Text)
            tl = Val(txtLoyal.Text)


            mat = AllCal.calMt(Plan, Age, Term, PPT, total2(6), ba, "Yes", fb, "Yes", tl, "Yes")
            txtMat.Text = CStr(mat(7))

            ' Plan 835 replaces the calMt maturity with the NAV projection. Cancelling or leaving
            ' either prompt empty exits the handler. txtMat then keeps the calMt figure, and the
            ' rider, tax, total and checkbox refresh steps below are skipped.
            If Plan = 835 Then
                term1 = InputBox("Initial NAV (Example : 10)", Title:="Perfect Agent Plus", DefaultResponse:="10")

                If term1 = "" Then
                    Exit Sub
                End If

                term2 = InputBox("Growth in NAV (%) (Example : 5)", Title:="Perfect Agent Plus", DefaultResponse:="5")

                If term2 = "" Then
                    Exit Sub
                End If

                txtMat.Text = MatCal835(term1, term2, Term)

            End If

            CheckAccSA.Checked = True
            If CheckBox1.Checked = True Then
                AgeExtraCal()
            End If
            DABamount()
            ServiceTax()
            duTotal()

        End If

        ' Maturity path. The entered maturity goes in SA for PCfromMT, and the returned sum
        ' assured then drives a fresh calMt.
        If RadioMat.Checked = True Then

            If txtAge.Text = "" Then
                MsgBox("Proposer's Age blank.", MsgBoxStyle.Critical, m.strCompany)
                txtAge.Focus()
                Exit Sub
            End If

            If txtMat.Text = "" Then
                MsgBox("Maturity text blank.", MsgBoxStyle.Critical, m.strCompany)
                txtMat.Focus()
                Exit Sub
            End If

            Dim task As Double
            Dim task1 As Double
            Dim task2 As Double
            Dim task3 As Double
            Dim task4 As Double
            Dim total3 As Double()
            Dim mat As Double()

            SA = Val(txtMat.Text)

            Dim mat1 As Double
            Dim tp As Double
            Dim tl As Double
            Dim ba As Double
            Dim fb As Double

            ba = Val(txtBonus.Text)
            fb = Val(txtFAB.Text)
            tl = Val(txtLoyal.Text)


            total3 = AllCal.PCfromMT(Plan, Age, Term, PPT, SA, ba, "Yes", fb, "Yes", tl, "Yes")

            txtSA.Text = total3(6)
            txtSaBSA.Text = total3(6)
            txtYlyBSA.Text = total3(0)
            txtHlyBSA.Text = total3(1)
            txtQlyBSA.Text = total3(2)
            txtEcsBSA.Text = total3(4)
            txtSglBSA.Text = total3(5)
            If Mode = "Y" Then
                txtPrm.Text = total3(0)
            End If
            If Mode = "H" Then
                txtPrm.Text = total3(1)
            End If
            If Mode = "Q" Then
                txtPrm.Text = total3(2)
            End If

            If Mode = "E" Then
                txtPrm.Text = total3(4)
            End If

            If Mode = "S" Then
                txtPrm.Text = total3(5)
            End If

            ba = Val(txtBonus.Text)
            ' For these plans the loyalty box replaces the bonus rate in the recalculation.
            If Plan = 916 Or Plan = 826 Or Plan = 827 Or Plan = 943 Or Plan = 944 Or Plan = 931 Or Plan = 937 Then
                ba = Val(txtLoyal.Text)
            End If

            mat = AllCal.calMt(Plan, Age, Term, PPT, total3(6), ba, "Yes", fb, "Yes", tl, "Yes")
            txtMat.Text = CStr(mat(7))

            CheckAccSA.Checked = True
            If CheckBox1.Checked = True Then
                AgeExtraCal()
            End If
            DABamount()
            ServiceTax()
            duTotal()

        End If

        ' Turning a ticked box off and on raises CheckedChanged twice, so its handlers rerun
        ' against the new figures.
        If CheckTRSA.Checked = True Then
            CheckTRSA.Checked = False
            CheckTRSA.Checked = True
        End If
        If CheckCirSA.Checked Then
            CheckCirSA.Checked = False
            CheckCirSA.Checked = True
        End If

        If CheckTRSA.Checked = True Then
            CheckTRSA.Checked = False
            CheckTRSA.Checked = True
        End If

        ' Plan 934 maturity is finally overwritten as a share of the sum assured: 1, 0.75, 0.5 or
        ' 0.25 by option. Example: 100000 with "5% SA Every 5 Year" gives 75000. Any other option
        ' text gives 0.
        If txtPlan.Text = "934" Then
            Dim In2001 As Double
            In2001 = 0
            If ComboFor834.Text = "No Survival Benefit" Then
                In2001 = 1
            End If
            If ComboFor834.Text = "5% SA Every 5 Year" Then
                In2001 = 0.75
            End If
            If ComboFor834.Text = "10% SA Every 5 Year" Then
                In2001 = 0.5
            End If
            If ComboFor834.Text = "15% SA Every 5 Year" Then
                In2001 = 0.25
            End If
            txtMat.Text = Val(txtSA.Text) * In2001
        End If
    End Sub

    ''' <summary>
    ''' Unticking clears the PWB boxes and recomputes tax and totals without calling DABamount.
    ''' </summary>
    Private Sub CheckPWB_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPWB.CheckedChanged
        If CheckPWB.Checked = True Then
            CalPWB832()
            DABamount()
            ServiceTax()
            duTotal()
        Else
            txtYlyPWB.Text = "0"
            txtHlyPWB.Text = "0"
            txtQlyPWB.Text = "0"
            txtEcsPWB.Text = "0"
            ServiceTax()
            duTotal()
        End If
    End Sub

    ''' <summary>
    ''' Writes the yearly, half-yearly, quarterly and ECS PWB premiums from the matching base
    ''' premiums, and only for plans 932 and 934. Nothing is written when the yearly premium is
    ''' missing or zero, or when age, term or plan is blank.
    ''' </summary>
    Private Sub CalPWB832()
        If txtYlyBSA.Text = "0" Or txtYlyBSA.Text = "" Then
            Exit Sub
        End If

        If txtAge.Text = "" Or CbTerm.Text = "" Or txtPlan.Text = "" Then
        Else
            Dim Plan As Integer
            Plan = Val(txtPlan.Text)

            Dim Age As Integer
            Dim temp As String
            Dim PWBRate As Double
            Dim PWBterm As Integer
            If Plan = 932 Or Plan = 934 Then
                Age = 0
                ' A blank or cancelled reply is not numeric, so no PWB figures are set.
                temp = InputBox("PWB Proposer Age (18 to 55)", Title:=u.strCompany)
                If IsNumeric(temp) Then
                    ' The entered age is kept in Page as well as in the local Age.
                    Page = Val(temp)
                    Age = Val(temp)
                Else
                    Exit Sub
                End If
                PWBRate = 0
                PWBterm = Val(CbTerm.Text)
                If Plan = 932 Then
                    PWBRate = m.PWB832(Age, PWBterm)
                End If
                If Plan = 934 Then
                    PWBRate = m.PWB834(Age, PWBterm)
                End If

                ' The rate is cut by 2% for yearly and 1% for half-yearly, with no cut for
                ' quarterly or ECS. Example: yearly premium 10000, rate 5 gives 5 - 0.1 = 4.9, so
                ' 10000 × 4.9 / 100 = 490.
                txtYlyPWB.Text = Math.Round(CDbl(txtYlyBSA.Text) * (PWBRate - PWBRate * 2 / 100) / 100)
                txtHlyPWB.Text = Math.Round(CDbl(txtHlyBSA.Text) * (PWBRate - PWBRate * 1 / 100) / 100)
                txtQlyPWB.Text = Math.Round(CDbl(txtQlyBSA.Text) * (PWBRate - PWBRate * 0 / 100) / 100)
                txtEcsPWB.Text = Math.Round(CDbl(txtEcsBSA.Text) * (PWBRate - PWBRate * 0 / 100) / 100)
            End If
        End If
    End Sub

End Class
