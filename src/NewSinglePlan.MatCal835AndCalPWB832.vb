' Works out ages, premiums, sums assured and maturity values for a selected plan on a Windows
' form, plus a premium waiver benefit (PWB) rider. The calculate button reads the age, term,
' premium-paying term and mode from the form. Depending on which radio button is checked, it
' starts from sum assured, premium or maturity and calls Pre_Cal, PCfromPR or PCfromMT, then
' calMt, writing the returned arrays into the text boxes. Rider, tax and total routines run after
' the premium boxes are filled, because they read those boxes. MatCal835 and CalPWB832 also read
' the premium and sum-assured boxes, so they must run after the button has written them.
Imports Perfect_Agent_Plus.AllCal
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Derives the age from the DOB and DOC boxes, counting every month as 30 days, and writes it
    ''' to txtAge.
    ''' </summary>
    Private Sub calculateage()
        Dim day1 As Integer
        Dim mth1 As Integer
        Dim dy1 As Integer
        Dim day2 As Integer
        Dim mth2 As Integer
        Dim dy2 As Integer
        Dim d, m, Year1, y1, y2 As Integer
        Dim m1, m2 As Integer
        Dim Age, Age1, Age2 As String
        Dim Ch1 As Double


        ' Both dates must be dd?mm?yyyy with digits at positions 1-2, 4-5 and 7-10, or the
        ' implicit Integer conversion fails.
        day1 = Mid(Me.DOB.Text, 1, 2)
        mth1 = Mid(Me.DOB.Text, 4, 2)
        dy1 = Mid(Me.DOB.Text, 7, 4)

        day2 = Mid(Me.DOC.Text, 1, 2)
        mth2 = Mid(Me.DOC.Text, 4, 2)
        dy2 = Mid(Me.DOC.Text, 7, 4)


        d = 0
        m = 0
        Year1 = 0
        ' Borrows a 30-day month when the commencement day is before the birth day.
        If day2 < day1 Then
            day2 = day2 + 30
            mth2 = mth2 - 1
        End If
        d = day2 - day1


        ' Borrows a year when the commencement month is before the birth month, so m stays in 0 to
        ' 11.
        If mth2 < mth1 Then
            mth2 = mth2 + 12
            dy2 = dy2 - 1
        End If
        m = mth2 - mth1

        Year1 = dy2 - dy1
        Age = ""
        Age1 = ""
        Age = Year1.ToString
        ' Age is completed years, and Age1 is that figure plus one when more than five months have
        ' passed.
        If m <= 5 Then
            Age1 = Year1.ToString
        Else : Ch1 = Val(Year1) + 1
            Age1 = Ch1.ToString
        End If
        ' Age1 >= Age, so this test is really Age < 19: under 19 the nearer-birthday age is shown,
        ' otherwise completed years. Example: DOB 01/01/2002 and DOC 01/08/2020 give 18 years 7
        ' months, which shows 19; DOB 15/08/1990 and DOC 10/03/2020 give 29 years 6 months, which
        ' shows 29.
        If Val(Age1) < 19 Or Val(Age) < 19 Then
            Me.txtAge.Text = Val(Age1)
        Else
            Me.txtAge.Text = Val(Age)
        End If
    End Sub

    ''' <summary>
    ''' Joins every digit and drops the rest, so "12.5" gives 125, and text with no digits gives 0.
    ''' </summary>
    Public Function OnlyNumber(ByVal SendVal As String) As Double
        'Returns the digits of any string as a Double value
        Dim TEXT As String
        Dim Value As Double = 0
        Dim REX As String
        REX = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9]", "")
        If REX <> "" Then Value = REX
        OnlyNumber = Value
    End Function

    Private Function MatCal835(ByVal GrothSt As String, ByVal GrothPre As String, ByVal Term As Integer) As String
        Dim Total1, Prm1, Growth1, SAx, Gro1 As Double
        Dim Res1 As String = "0"
        Dim Res2 As String

        ' The first letter of the mode text selects Y, H, Q, E or S.
        Res2 = Mid(Me.CbMode.Text, 1, 1)
        Dim Dura As Integer = Term
        Dim Prm As String = txtPrm.Text
        Prm1 = Val(GrothSt)
        Gro1 = Val(GrothPre)
        Growth1 = Gro1 / 100
        Dim T As Double = 0
        Dim T1 As Double = 0
        ' Runs Term times, rounding to 4 places away from zero before each step. Example: NAV
        ' 10, growth 5 and Term 2 give 10.5 and 11.025.
        For y As Integer = 1 To Term
            Prm1 = Convert.ToDouble(Decimal.Round(Prm1, 4, MidpointRounding.AwayFromZero))
            T = Prm1
            T1 = Prm1 * Growth1
            Prm1 = T + T1
        Next
        ' Scales the modal premium to a yearly figure: H times 2, Q times 4, E times 12. Any other
        ' letter, S included, leaves it unchanged.
        If Res2 = "Y" Then : Prm = Prm : End If
        If Res2 = "H" Then : Prm = Prm * 2 : End If
        If Res2 = "Q" Then : Prm = Prm * 4 : End If
        If Res2 = "E" Then : Prm = Prm * 12 : End If
        ' The result is annual premium × Term / 10 × final NAV + SA, rounded half to even.
        ' Example: 12000 yearly, Term 2, NAV 11.025 and SA 100000 give 126460.
        Prm = Math.Round(Prm * Term / 10 * Val(Prm1) + Val(txtSA.Text))

        Res1 = Prm
        MatCal835 = Res1
    End Function

    ''' <summary>
    ''' Always blanks the five PWB premium boxes, then hides them for "H" and shows them for any
    ''' other value.
    ''' </summary>
    Private Sub ShowHidePWB(ByVal SV As String)
        Me.txtYlyPWB.Text = ""
        Me.txtHlyPWB.Text = ""
        Me.txtQlyPWB.Text = ""
        Me.txtEcsPWB.Text = ""
        Me.txtSglPWB.Text = ""
        If SV = "H" Then
            Me.txtYlyPWB.Visible = False
            Me.txtHlyPWB.Visible = False
            Me.txtQlyPWB.Visible = False
            Me.txtEcsPWB.Visible = False
            Me.txtSglPWB.Visible = False
        Else : Me.txtYlyPWB.Visible = True
            Me.txtHlyPWB.Visible = True
            Me.txtQlyPWB.Visible = True
            Me.txtEcsPWB.Visible = True
            Me.txtSglPWB.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the accident benefit boxes, which also hides or shows the CheckADSA box and
    ''' the sum-assured box.
    ''' </summary>
    Private Sub ShowHide845(ByVal SV As String)
        Me.txtYlyAD.Text = ""
        Me.txtHlyAD.Text = ""
        Me.txtQlyAD.Text = ""
        Me.txtEcsAD.Text = ""
        Me.txtSglAD.Text = ""
        If SV = "H" Then
            Me.CheckADSA.Visible = False
            Me.txtSaAD.Visible = False
            Me.txtYlyAD.Visible = False
            Me.txtHlyAD.Visible = False
            Me.txtQlyAD.Visible = False
            Me.txtEcsAD.Visible = False
            Me.txtSglAD.Visible = False
        Else : Me.CheckADSA.Visible = True
            Me.txtSaAD.Visible = True
            Me.txtYlyAD.Visible = True
            Me.txtHlyAD.Visible = True
            Me.txtQlyAD.Visible = True
            Me.txtEcsAD.Visible = True
            Me.txtSglAD.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs one branch for each checked radio button. Every branch fills the sum-assured and modal
    ''' premium boxes, then maturity, then riders, tax and totals. After the branches, IRR and the
    ''' toggled riders are refreshed.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, ev As EventArgs) Handles Button4.Click
        'Calculate Button
        X.AD_DB_845 = 0
        X.AD_DB_SA_845 = 0
        Dim Plan As Integer = Val(txtPlan.Text)
        Dim Age, Term, Ppt, SA, Prm As Integer
        Dim Res2 As String
        Dim Res3 As Integer
        Dim i, i1, i2, i3, i4, i5 As Integer
        Dim ja1, ja2, ja3 As Double
        Dim ja4, ja5 As Double
        Dim A() As Double
        Dim B() As Double
        Dim E() As Double
        Dim F() As Double
        Dim G() As Double
        Dim Prmst As String
        Dim NavMtS, GrowthS As String
        Dim Nav, Growth As Double
        Dim MatDu As Integer
        Dim KL() As Double
        Dim MN() As Double
        Dim MatDu1 As Double

        Age = Val(txtAge.Text)
        Term = Val(CbTerm.Text)
        Ppt = Val(CbPPT.Text)
        Res2 = Mid(Me.CbMode.Text, 1, 1)
        Res3 = 0
        ' Defaults to 1 when the ComboFor905 text matches none of the four options.
        X.TP_Option = 1

        If Me.ComboFor905.Text = "Option A (Single Premium)" Then : X.TP_Option = 1 : End If
        If Me.ComboFor905.Text = "Option B (Single Premium)" Then : X.TP_Option = 2 : End If
        If Me.ComboFor905.Text = "Option 1 (Limited Premium)" Then : X.TP_Option = 3 : End If
        If Me.ComboFor905.Text = "Option 2 (Limited Premium)" Then : X.TP_Option = 4 : End If

        ' For plan 934 only the local Age passed to the rate functions is shifted by 20, 40, 60 or
        ' 80, based on the survival option; txtAge keeps the entered age.
        If Plan = 934 Then
            'Child is Extra

            If Me.ComboFor834.Text = "No Survival Benefit" Then : Age = Age + 20 : End If
            If Me.ComboFor834.Text = "5% SA Every 5 Year" Then : Age = Age + 40 : End If
            If Me.ComboFor834.Text = "10% SA Every 5 Year" Then : Age = Age + 60 : End If
            If Me.ComboFor834.Text = "15% SA Every 5 Year" Then : Age = Age + 80 : End If

        End If

        ' The blank checks come after Age was read, but Val of blank text is 0 and the exit
        ' happens before that value is used.
        If Me.RadioSA.Checked = True Then
            If txtAge.Text = "" Then : MsgBox("Proposer's Age blank.", MsgBoxStyle.Critical, m.strCompany) : txtAge.Focus() : Exit Sub : End If
            If txtSA.Text = "" Then : MsgBox("Sum Assured text blank.", MsgBoxStyle.Critical, m.strCompany) : txtSA.Focus() : Exit Sub : End If

            SA = Val(txtSA.Text)
            A = Pre_Cal(Plan, Age, Term, Ppt, SA)


            ' Result array layout as used here: 0 yearly, 1 half-yearly, 2 quarterly, 4 ECS, 5
            ' single, 6 sum assured; index 3 is not read.
            txtSA.Text = A(6)
            txtSaBSA.Text = A(6)
            txtYlyBSA.Text = A(0)
            txtHlyBSA.Text = A(1)
            txtQlyBSA.Text = A(2)
            txtEcsBSA.Text = A(4)
            txtSglBSA.Text = A(5)

            If Res2 = "Y" Then : txtPrm.Text = A(0) : End If
            If Res2 = "H" Then : txtPrm.Text = A(1) : End If
            If Res2 = "Q" Then : txtPrm.Text = A(2) : End If
            If Res2 = "E" Then : txtPrm.Text = A(4) : End If
            If Res2 = "S" Then : txtPrm.Text = A(5) : End If

            ja1 = Val(txtBonus.Text)
            ja2 = Val(txtFAB.Text)
            ja3 = Val(txtLoyal.Text)
            ' Element 7 of the calMt result is taken as the maturity amount.
            B = calMt(Plan, Age, Term, Ppt, A(6), ja1, "Yes", ja2, "Yes", ja3, "Yes")
            txtMat.Text = B(7)

            ' With both boxes ticked, DABamount runs and then AD_DABamount; with only CheckAccSA
            ' ticked, DABamount runs twice.
            If CheckAccSA.Checked = True Then
                DABamount()
            End If
            If CheckADSA.Checked = True Then
                AD_DABamount()
            Else : DABamount()
            End If

            If CheckBox1.Checked = True Then : AgeExtraCal() : End If
            ServiceTax()
            duTotal()
        End If
        If Me.RadioPrm.Checked = True Then

            If txtAge.Text = "" Then : MsgBox("Proposer's Age blank.", MsgBoxStyle.Critical, m.strCompany) : txtAge.Focus() : Exit Sub : End If
            If txtPrm.Text = "" Then : MsgBox("Premium text blank.", MsgBoxStyle.Critical, m.strCompany) : txtPrm.Focus() : Exit Sub : End If

            Prm = Val(txtPrm.Text)
            E = PCfromPR(Plan, Age, Term, Ppt, Prm, Res2)
            txtSA.Text = E(6)
            txtSaBSA.Text = E(6)
            txtYlyBSA.Text = E(0)
            txtHlyBSA.Text = E(1)
            txtQlyBSA.Text = E(2)
            txtEcsBSA.Text = E(4)
            txtSglBSA.Text = E(5)

            If Res2 = "Y" Then : txtPrm.Text = E(0) : End If
            If Res2 = "H" Then : txtPrm.Text = E(1) : End If
            If Res2 = "Q" Then : txtPrm.Text = E(2) : End If
            If Res2 = "E" Then : txtPrm.Text = E(4) : End If
            If Res2 = "S" Then : txtPrm.Text = E(5) : End If


            ja1 = Val(txtBonus.Text)
            ja2 = Val(txtFAB.Text)
            ja3 = Val(txtLoyal.Text)
            F = calMt(Plan, Age, Term, Ppt, E(6), ja1, "Yes", ja2, "Yes", ja3, "Yes")
            txtMat.Text = F(7)

            ' For plan 835 two prompts replace the calMt maturity; an empty reply or Cancel leaves
            ' the handler, skipping riders, tax, totals and IRR.
            If Plan = 835 Then
                Prmst = InputBox("Initial NAV (Example : 10)", "Perfect Agent Plus", "10")

                If Prmst = "" Then
                    Exit Sub
                End If

                NavMtS = InputBox("Growth in NAV (%) (Example : 5)", "Perfect Agent Plus", "5")

                If NavMtS = "" Then
                    Exit Sub
                End If
                ' Must follow the writes to txtPrm and txtSA, because MatCal835 reads both boxes.
                txtMat.Text = MatCal835(Prmst, NavMtS, Term)
            End If


            'DA Account SA on True
            CheckAccSA.Checked = True
            If CheckBox1.Checked = True Then : AgeExtraCal() : End If

            ' The line above forces the accident-benefit box on; setting Checked raises its
            ' CheckedChanged event if the value changes.
            DABamount()

            'Service tax
            ServiceTax()
            duTotal()
        End If

        If RadioMat.Checked = True Then

            If txtAge.Text = "" Then : MsgBox("Proposer's Age blank.", MsgBoxStyle.Critical, m.strCompany) : txtAge.Focus() : Exit Sub : End If
            If txtMat.Text = "" Then : MsgBox("Maturity text blank.", MsgBoxStyle.Critical, m.strCompany) : txtMat.Focus() : Exit Sub : End If

            ' The maturity text goes into an Integer, so Val rounds any fraction to the nearest
            ' whole number.
            MatDu = Val(txtMat.Text)
            MatDu1 = Val(txtBonus.Text)
            Nav = Val(txtFAB.Text)
            Growth = Val(txtLoyal.Text)
            G = PCfromMT(Plan, Age, Term, Ppt, MatDu, MatDu1, "Yes", Nav, "Yes", Growth, "Yes")
            txtSA.Text = G(6)
            txtSaBSA.Text = G(6)
            txtYlyBSA.Text = G(0)
            txtHlyBSA.Text = G(1)
            txtQlyBSA.Text = G(2)
            txtEcsBSA.Text = G(4)
            txtSglBSA.Text = G(5)

            If Res2 = "Y" Then : txtPrm.Text = G(0) : End If
            If Res2 = "H" Then : txtPrm.Text = G(1) : End If
            If Res2 = "Q" Then : txtPrm.Text = G(2) : End If
            If Res2 = "E" Then : txtPrm.Text = G(4) : End If
            If Res2 = "S" Then : txtPrm.Text = G(5) : End If

            MatDu1 = Val(txtBonus.Text)
            ' For these plans the loyalty rate replaces the bonus rate when maturity is recomputed
            ' from the derived sum assured.
            If Plan = 916 Or Plan = 826 Or Plan = 827 Or Plan = 943 Or Plan = 944 Or Plan = 931 Or Plan = 937 Then : MatDu1 = Val(txtLoyal.Text) : End If
            KL = calMt(Plan, Age, Term, Ppt, G(6), MatDu1, "Yes", Nav, "Yes", Growth, "Yes")
            txtMat.Text = KL(7)

            'DA Account SA on True
            CheckAccSA.Checked = True
            If CheckBox1.Checked = True Then : AgeExtraCal() : End If

            DABamount()

            'Service tax
            ServiceTax()

            duTotal()
        End If
        ' Runs after all branches so it sees the final premium, sum-assured and maturity boxes.
        CallAllIRR()
        ' Unticking and then re-ticking raises CheckedChanged twice, so the term-rider handler
        ' recalculates with the new premium figures.
        If CheckTRSA.Checked = True Then
            CheckTRSA.Checked = False
            CheckTRSA.Checked = True
        End If
        If CheckCirSA.Checked = True Then
            CheckCirSA.Checked = False
            CheckCirSA.Checked = True
        End If
        '======================================='
        ' Case For New 834
        '======================================='
        If Me.txtPlan.Text = "934" Then
            Dim qq As Double = 0
            If Me.ComboFor834.Text = "No Survival Benefit" Then : qq = 1 : End If
            If Me.ComboFor834.Text = "5% SA Every 5 Year" Then : qq = 0.75 : End If
            If Me.ComboFor834.Text = "10% SA Every 5 Year" Then : qq = 0.5 : End If
            If Me.ComboFor834.Text = "15% SA Every 5 Year" Then : qq = 0.25 : End If
            ' Maturity is a fixed share of sum assured: 1, 0.75, 0.5 or 0.25. Example: sum assured
            ' 200000 with "10% SA Every 5 Year" gives 100000.
            Me.txtMat.Text = Val(Me.txtSA.Text) * qq
        End If

    End Sub
    ''' <summary>
    ''' Ticking computes PWB and then refreshes DAB, tax and totals in that order. Unticking zeroes
    ''' the PWB premiums and refreshes tax and totals.
    ''' </summary>
    Private Sub CheckPWB_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPWB.CheckedChanged
        If CheckPWB.Checked = True Then
            CalPWB832()
            DABamount()
            'Service tax
            ServiceTax()
            duTotal()
        Else
            ' The single-premium PWB box is not reset here.
            Me.txtYlyPWB.Text = "0"
            Me.txtHlyPWB.Text = "0"
            Me.txtQlyPWB.Text = "0"
            Me.txtEcsPWB.Text = "0"
            'Service tax
            ServiceTax()
            duTotal()
        End If
    End Sub

    ''' <summary>
    ''' Needs a yearly basic premium already on the form. Only plans 932 and 934 get a PWB amount;
    ''' other plans leave the boxes unchanged.
    ''' </summary>
    Private Sub CalPWB832()
        If Me.txtYlyBSA.Text = "0" Or Me.txtYlyBSA.Text = "" Then
            Exit Sub
        Else
            Dim Age, PWBPercent, Y_SA, H_SA, Q_SA, M_SA, Sing_SA As Double
            Dim TermForPWB, ByesVar As String
            Dim Plan1 As Integer
            Dim Age1, Term1, Ppt1 As Integer

            If Me.txtAge.Text = "" Or Me.CbTerm.Text = "" Or Me.txtPlan.Text = "" Then : Exit Sub : End If
            Plan1 = Val(Me.txtPlan.Text)

            If Plan1 = 932 Or Plan1 = 934 Then
                Age1 = 0
                ' A cancelled or non-numeric entry becomes 0 through Val, so the payer age passed
                ' to the rate lookup is 0. The same value is also stored in Page.
                ByesVar = Val(InputBox("PWB Proposer Age (18 to 55)", Module8.u.strCompany))
                If IsNumeric(ByesVar) Then : Page = Val(ByesVar) : Age1 = Val(ByesVar) : End If

                PWBPercent = 0
                Term1 = Val(Me.CbTerm.Text)
                If Plan1 = 932 Then : PWBPercent = m.PWB832(Age1, Term1) : End If
                If Plan1 = 934 Then : PWBPercent = m.PWB834(Age1, Term1) : End If

                ' Yearly PWB takes 2% off the rate and half-yearly takes 1%. Example: a rate of 5
                ' and yearly premium 10000 give 10000 × 4.9 / 100 = 490. A half-yearly premium of
                ' 5100 gives 252.45, which rounds to 252.
                Me.txtYlyPWB.Text = Math.Round(Me.txtYlyBSA.Text * (PWBPercent - (PWBPercent * 2 / 100)) / 100)
                Me.txtHlyPWB.Text = Math.Round(Me.txtHlyBSA.Text * (PWBPercent - (PWBPercent * 1 / 100)) / 100)
                ' Quarterly and ECS use the rate with no reduction.
                Me.txtQlyPWB.Text = Math.Round(Me.txtQlyBSA.Text * (PWBPercent - (PWBPercent * 0 / 100)) / 100)
                Me.txtEcsPWB.Text = Math.Round(Me.txtEcsBSA.Text * (PWBPercent - (PWBPercent * 0 / 100)) / 100)
            End If
        End If
    End Sub
End Class
