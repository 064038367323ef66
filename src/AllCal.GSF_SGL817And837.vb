' Builds a year-by-year benefit illustration for two plans by appending rows directly to a
' DataGridView supplied by the caller. Each routine loops once per policy year, from 1 to Term. It
' takes the calendar year from the four characters of DOC starting at index 6, and the attained
' age from Age, then writes a ten-column row of amounts truncated to whole numbers. After the
' loop, both routines read the shared flag X.ConvertToPension. When it is "YES" they add one
' pension row and pass the remaining cash to PensionFlow2; otherwise they add the maturity payout.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Math
Partial Public Class AllCal
    ''' <summary>
    ''' Each yearly row holds, in order: year, age, I3 and ALI (sum assured plus accrued bonus and
    ''' EPU, or the premium at age 7 or under), loanbal, zero, loanbal again, the LI and LNN
    ''' returned by GetRate, and a final zero. DGV needs at least ten columns. Mode is ByVal, so
    ''' normalising it inside the loop never reaches the caller.
    ''' </summary>
    Public Shared Sub GSF_SGL817(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView)
        Dim Count As Integer
        Dim BN As Double
        Dim DAB2 As Double
        Dim Total_Acum As Double
        Dim Total_Cash As Double
        Dim SVL As Double
        Dim i As Double
        Dim GU As Double
        Dim k As Double
        Dim AddiBonus As Double
        Dim BonusRate As Double
        Dim I1 As Double
        Dim I3 As Double
        Dim I4 As Double
        Dim CI As Double
        Dim ALI As Double
        Dim EPU As Double
        Dim Total_Lapse As Double
        Dim EL As Double
        Dim AcumDivident As String
        Dim Ulogamt As String
        Dim loanbal As Double
        Dim CBR As Double
        Dim LNN As Double
        Dim LI As Double
        Dim PremTax As Double
        Dim Amount As Double
        Dim SVFactor As Double
        Dim SVRate817 As Double
        Dim SVBonus As Double
        Dim SVBase As Double
        Dim GSV As Double
        Dim LoanRate817 As Double
        Dim Deathdc As Double
        Dim Deathbf As Double
        Dim SA817 As Integer
        Dim PlanByLaon As String
        Dim YrBonus As String
        Dim I2Rate As Double
        Dim PxxRate As Double
        Dim PensionRet As Integer
        Dim PensionCash As Integer
        Dim PenBonus As Double
        Dim FABYesNo As String
        Dim Endorsement As Integer
        Dim ROP As Double
        Dim PremTax817 As Double
        ' PlanByLaon and YrBonus are looked up once and passed unchanged to GetRate in every
        ' iteration. When BonusChange is exactly "Yes" (case-sensitive), the Bonus argument is
        ' converted to a string and replaces the looked-up bonus.
        GetGSVF(Plan, Term)
        PlanByLaon = GetLaonRate(Plan, Term)
        YrBonus = GetBonusRate(Plan, Term, PPT)
        If BonusChange.Equals("Yes") Then
            YrBonus = Bonus
        End If
        Total_Acum = 0
        i = 0
        GU = 0
        Count = 0
        FABYesNo = Nothing
        Endorsement = 0
        CI = 0
        BonusRate = 0
        I1 = 0
        AddiBonus = 0
        EPU = 0
        Total_Cash = 0
        Total_Lapse = 0
        BN = 0
        loanbal = 0
        LI = 0
        LNN = 0
        ROP = 0
        I3 = 0
        ALI = 0
        Deathdc = 0
        Deathbf = 0
        AcumDivident = Nothing
        I2Rate = 0
        Ulogamt = Nothing
        CBR = 0
        EL = 0
        SVFactor = 0
        k = 0
        SVL = 0
        DAB2 = 0
        I4 = 0
        PremTax817 = Premium

        ' Count runs from 1 to Term, giving one grid row per year; a Term of zero or less adds no
        ' yearly rows.
        Do While Count < Term
            FABYesNo = "Y"
            Count = Count + 1
            AcumDivident = CStr(Age + Count - 1)
            ' DOC must be at least ten characters long, with digits at index 6 to 9, or Substring
            ' or ToInt32 throws. If those characters are 2020, year 3 is shown as 2022.
            Endorsement = Convert.ToInt32(DOC.Substring(6, 4)) + Count - 1
            I2Rate = SA
            CI = 1
            BonusRate = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                BonusRate = Bonus
            End If
            ' Bonus accrues linearly per thousand of sum assured: a rate of 40, SA 100000 and year
            ' 3 give Round(40*100000*3/1000) = 12000. Math.Round uses banker's rounding here, so
            ' exact halves go to the even whole number.
            I1 = Round((BonusRate * I2Rate * Count) / 1000.0)
            ' k is refreshed only from year 15 onward; before that it keeps its starting value of
            ' 0, so EPU stays 0.
            If Count >= 15 Then
                k = m.Fab2007(Fix(I2Rate), Count)
            Else
                AddiBonus = 0
            End If
            If FABYesNo.Equals("N") Then
                k = 0.0
            End If
            AddiBonus = k
            EPU = Round((I2Rate * k) / 1000.0)
            Total_Cash = 0
            Total_Lapse = 0
            CBR = i
            EL = GU
            Ulogamt = "Single"
            PxxRate = BN / 1000 / 1
            BN = 0
            I4 = PremTax817
            If Count > 1 Then
                Total_Acum = 0
                loanbal = 0
            Else
                ' The amount of premium times Common.FirstYear_Tax appears only in year 1; every
                ' later year shows 0 in the loanbal and Deathbf columns.
                loanbal = Round(PremTax817 * Common.FirstYear_Tax)
            End If
            If Count <> 1 Then
                LI = Round(PremTax817 * 90 / 100)
            Else
                LI = Round(PremTax817 * 70 / 100)
            End If
            ' The surrender floor adds SVtable817's percentage of the accrued bonus to LI. GSV
            ' applies FindSVFactorEND, keyed on completed years (Count - 1), to sum assured plus
            ' bonus. SVL then takes the larger of the two.
            SVRate817 = SVtable817(Count, Term)
            SVBonus = Round(SVRate817 * I1 / 100)
            LI = LI + SVBonus
            SVBase = I2Rate + I1
            SVFactor = FindSVFactorEND(Count - 1, Term)
            GSV = Round(SVBase * SVFactor / 100)
            If GSV <= LI Then
                SVL = LI
            Else
                SVL = GSV
            End If
            LoanRate817 = LoanTable817(Count, Term)
            ' The loan is a LoanTable817 percentage of SVL, cut down to a multiple of 250, so
            ' 12345 becomes 12250.
            LNN = Round(SVL * LoanRate817 / 100)
            LNN = LNN - (LNN Mod 250)
            ' AcumDivident holds the attained age as a string. At age 7 or under, the row shows
            ' the premium instead of sum assured plus bonus, and I2Rate and I1 are overwritten.
            ' These overwritten values also feed the ROP computed after the loop if the final year
            ' still falls in that range.
            If CInt(AcumDivident) <= 7 Then
                I2Rate = PremTax817
                I1 = 0
                I3 = I2Rate
                ALI = I3
            Else
                I3 = I2Rate * CI + I1 + EPU
                ALI = I3
            End If
            PremTax = TAX
            If DABYesNo.Equals("No") Then
                DAB2 = 0.0
            End If
            ' Ulogamt is set to "Single" each year, so the first branch is the one taken.
            If Ulogamt.Substring(0, 1).Equals("S") Then
                PremTax = 0
            Else
                If Term < 10 Then
                    PremTax = 0
                Else
                    If (I2Rate / loanbal) < 10.0 Then
                        PremTax = 0
                    End If
                End If
            End If
            Amount = 0
            If loanbal <= 100000 Then
                Amount = loanbal
            Else
                Amount = 100000
            End If
            Deathdc = 0
            Deathbf = loanbal - Deathdc
            ' Mode is reduced to one letter for GetRate: anything containing SS or NACH becomes M,
            ' otherwise its first character is kept, and S becomes O. An empty Mode makes
            ' Substring throw. Because the result is a single letter, later iterations leave it
            ' unchanged.
            If Mode.Contains("SS") OrElse Mode.Contains("NACH") Then
                Mode = "M"
            End If
            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then
                Mode = "O"
            End If
            ' GetRate receives every numeric input as a string. Its first two elements become the
            ' displayed LI and LNN, and the second is narrowed to Integer through SA817.
            Dim rate = GetRate(YrBonus, PlanByLaon, Convert.ToString(Count), Mode, Convert.ToString(Premium), Convert.ToString(I2Rate), Convert.ToString(Term), Convert.ToString(PPT))

            Dim LoanAmt = rate(0)
            SA817 = rate(1)

            LNN = SA817
            LI = LoanAmt

            ' Fix truncates each value toward zero before CInt, so the grid shows whole numbers
            ' that are never rounded up.
            DGV.Rows.Add( _
                Endorsement, _
                Convert.ToInt32(AcumDivident), _
                Round(CInt(Fix(I3))), _
                Round(CInt(Fix(ALI))), _
                Round(CInt(Fix(loanbal))), _
                Round(CInt(Fix(Deathdc))), _
                Round(CInt(Fix(Deathbf))), _
                Round(CInt(Fix(LI))), _
                Round(CInt(Fix(LNN))), _
                Round(0) _
            )
        Loop

        ' The tail rows continue the year and age counters from the last loop row, and ROP uses
        ' I2Rate, I1 and EPU as the final policy year left them.
        If X.ConvertToPension.Equals("YES") Then
            AcumDivident = CStr(Convert.ToInt32(AcumDivident) + 1)
            Endorsement = Endorsement + 1
            ROP = I2Rate + I1 + EPU
            PensionCash = 0
            ' PensionRet is Common.PensionRet818 percent of ROP. The remainder is divided by
            ' Common.FirstYear_Tax189 to give PensionCash, which PensionFlow2 uses to add the
            ' following rows.
            PensionRet = Round(ROP * Common.PensionRet818 / 100)
            PensionCash = Round((ROP - PensionRet) / Common.FirstYear_Tax189)
            DGV.Rows.Add( _
                Endorsement, _
                Convert.ToInt32(AcumDivident), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(Fix(PensionRet)) _
            )
            PensionFlow2(PensionCash, AcumDivident, Endorsement, Common.pensionNo, DGV)
        Else
            ' With more than one settlement instalment, each of the SO rows gets per-thousand
            ' shares of ROP from SettlementOption(SO, o). For example, ROP 112000 with a first
            ' element of 250 pays Round(250*112000/1000) = 28000. The bonus share is shown in the
            ' third and fourth columns.
            If SO > 1 Then
                Dim Percetage As Double = 0.0
                Dim PercetageBonus As Double = 0.0
                Dim Aft_Endorsement As Double
                For o As Integer = 1 To SO
                    Dim SettArray As Double() = SettlementOption(SO, o)
                    Percetage = SettArray(0)
                    PercetageBonus = SettArray(1)

                    AcumDivident = CStr(Convert.ToInt32(AcumDivident) + 1)
                    Endorsement = Endorsement + 1

                    ROP = I2Rate + I1 + EPU

                    Aft_Endorsement = Round((Percetage * ROP) / 1000.0)
                    PenBonus = Round((ROP * PercetageBonus) / 1000.0)

                    DGV.Rows.Add( _
                        Endorsement, _
                        Convert.ToInt32(AcumDivident), _
                        Round(CInt(Fix(PenBonus))), _
                        Round(CInt(Fix(PenBonus))), _
                        Round(0), _
                        Round(0), _
                        Round(0), _
                        Round(0), _
                        Round(0), _
                        Round(CInt(Fix(Aft_Endorsement))) _
                    )
                Next
            Else
                ' When SO is 1 or less, the whole ROP is paid in a single extra row.
                AcumDivident = CStr(Convert.ToInt32(AcumDivident) + 1)
                Endorsement = Endorsement + 1
                ROP = I2Rate + I1 + EPU
                DGV.Rows.Add( _
                    Endorsement, _
                    Convert.ToInt32(AcumDivident), _
                    Round(0), _
                    Round(0), _
                    Round(0), _
                    Round(0), _
                    Round(0), _
                    Round(0), _
                    Round(0), _
                    Round(CInt(Fix(ROP))) _
                )
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same ten-column row shape as GSF_SGL817, but yearly amounts come from fixed
    ''' fractions of Premium rather than lookup tables. The maturity value adds a loyalty amount per
    ''' thousand of sum assured.
    ''' </summary>
    Public Shared Sub GSF_SGL837(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView, ByVal Loyal As Double, ByVal LoyalChange As String)
        Dim Count As Integer
        Dim BN As Double
        Dim DAB2 As Double
        Dim Total_Acum As Double
        Dim Total_Cash As Double
        Dim i As Double
        Dim GU As Double
        Dim k As Double
        Dim AddiBonus As Double
        Dim BonusRate As Double
        Dim I1 As Double
        Dim I4 As Double
        Dim CI As Double
        Dim EPU As Double
        Dim Total_Lapse As Double
        Dim EL As Double
        Dim AcumDivident As String
        Dim Ulogamt As String
        Dim loanbal As Double
        Dim CBR As Double
        Dim LNN As Double
        Dim LI As Double
        Dim PremTax As Double
        Dim Amount As Double
        Dim ALB As Double
        Dim AL As Double
        Dim Deathdc As Double
        Dim Deathbf As Double
        Dim I2Rate As Double
        Dim PxxRate As Double
        Dim PensionRet As Integer
        Dim PensionCash As Integer
        Dim IsFABON As Boolean
        Dim FABYesNo As String
        Dim Endorsement As Integer
        Dim ROP As Double
        Dim LoyalTable837 As Double
        Dim PremTax841 As Double
        Total_Acum = 0
        i = 0
        GU = 0
        Count = 0
        FABYesNo = Nothing
        Endorsement = 0
        CI = 0
        BonusRate = 0
        I1 = 0
        AddiBonus = 0
        EPU = 0
        Total_Cash = 0
        Total_Lapse = 0
        BN = 0
        loanbal = 0
        LI = 0
        LNN = 0
        ROP = 0
        ALB = 0
        AL = 0
        Deathdc = 0
        Deathbf = 0
        AcumDivident = Nothing
        I2Rate = 0
        Ulogamt = Nothing
        CBR = 0
        EL = 0
        Amount = 0
        k = 0
        PremTax = 0
        DAB2 = 0
        I4 = 0
        ' The loyalty rate defaults to 500 per thousand of sum assured unless LoyalChange is
        ' exactly "Yes", in which case Loyal is used.
        LoyalTable837 = 500
        PremTax841 = Premium
        If LoyalChange.Equals("Yes") Then
            LoyalTable837 = Loyal
        End If

        Do While Count < Term
            FABYesNo = "Y"
            Count = Count + 1
            AcumDivident = CStr(Age + Count - 1)
            Endorsement = Convert.ToInt32(DOC.Substring(6, 4)) + Count - 1
            I2Rate = SA
            CI = 1
            BonusRate = m.Bonus2013(Term, Plan)
            I1 = Round((BonusRate * I2Rate * Count) / 1000.0)
            If Count >= 15 Then
                k = m.Fab2007(Fix(I2Rate), Count)
            Else
                AddiBonus = 0
            End If
            If FABYesNo.Equals("N") Then
                k = 0.0
            End If
            AddiBonus = k
            EPU = Round((I2Rate * k) / 1000.0)
            Total_Cash = 0
            Total_Lapse = 0
            CBR = i
            EL = GU
            Ulogamt = "Single"
            PxxRate = BN / 1000 / 1
            BN = 0

            I4 = PremTax841
            If Count > 1 Then
                Total_Acum = 0
                loanbal = 0
            Else
                loanbal = Round(PremTax841 * Common.FirstYear_Tax)
            End If

            If DABYesNo.Equals("No") Then
                DAB2 = 0.0
            End If

            ' Example with Premium 12345: year 2 gives Round(11110.5) = 11110 under banker's
            ' rounding. LNN is then Round(11110*0.9) = 9999, cut to 9750 as a multiple of 250.
            If Count <> 1 Then
                LI = Round(PremTax841 * 0.9)
            Else
                LI = Round(PremTax841 * 0.7)
            End If

            LNN = Round(LI * 0.9)
            LNN = LNN - (LNN Mod 250)

            If Count >= 6 Then
                ALB = Round(I2Rate + (I2Rate / 1000 * LoyalTable837))
            Else
                ALB = I2Rate
            End If
            Select Case Count
                Case 4, 7, 10, 13
                    IsFABON = False
                Case Else
                    IsFABON = True
            End Select

            If IsFABON Then
                ROP = 0
            Else
                ROP = 0
            End If

            Deathdc = 0
            Deathbf = loanbal - Deathdc

            ' The third and fourth columns show ten times Premium in every year, whatever ALB held
            ' before.
            ALB = Round(Premium * 10)
            AL = ALB

            ' Row: year, age, ten times premium twice, the year-1 amount, zero, the same amount
            ' again, LI, LNN, and ROP, which is 0 in every policy year.
            DGV.Rows.Add(Endorsement, _
           Convert.ToInt32(AcumDivident), _
           Round(CInt(Fix(ALB))), _
           Round(CInt(Fix(AL))), _
           Round(CInt(Fix(loanbal))), _
           Round(CInt(Fix(Deathdc))), _
           Round(CInt(Fix(Deathbf))), _
           Round(CInt(Fix(LI))), _
           Round(CInt(Fix(LNN))), _
           Round(CInt(Fix(ROP))) _
            )
        Loop

        If X.ConvertToPension.Equals("YES") Then
            AcumDivident = CStr(Convert.ToInt32(AcumDivident) + 1)
            Endorsement = Endorsement + 1
            ' The maturity value is sum assured plus the loyalty rate per thousand: SA 100000 with
            ' a rate of 500 gives 100000 + 100*500 = 150000.
            ROP = Round(I2Rate + (I2Rate / 1000 * LoyalTable837))
            PensionCash = 0
            PensionRet = Round(ROP * Common.PensionRet818 / 100)
            PensionCash = Round((ROP - PensionRet) / Common.FirstYear_Tax189)
            DGV.Rows.Add( _
                Endorsement, _
                Convert.ToInt32(AcumDivident), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(0), _
                Round(Fix(PensionRet)) _
            )

            ' PensionFlow2 receives the year and age of the pension row and continues numbering
            ' from them.
            PensionFlow2(PensionCash, AcumDivident, Endorsement, Common.pensionNo, DGV)
        Else
            ' Without pension conversion, the whole ROP goes in the last column of one extra row,
            ' and SO is not consulted.
            ROP = Round(I2Rate + (I2Rate / 1000 * LoyalTable837))
            AcumDivident = CStr(Convert.ToInt32(AcumDivident) + 1)
            Endorsement = Endorsement + 1

            DGV.Rows.Add( _
               Endorsement, _
               Convert.ToInt32(AcumDivident), _
               Round(0), _
               Round(0), _
               Round(0), _
               Round(0), _
               Round(0), _
               Round(0), _
               Round(0), _
               Round(CInt(Fix(ROP))) _
           )
        End If
    End Sub

End Class
