' Two shared routines work out surrender, loan and maturity values for policies under plan codes
' 113 and 114. Results go into shared class fields (VestedBonus, SV, LV, MV, VBsavedForMaturity,
' DOCmm and the duration fields) rather than being returned. Each routine follows the same path: a
' status filter, then date strings turned into month counts, then a check that the paid months
' fill whole installments, then paid value plus vested bonus, then a duration measured from
' TodaySt, then the surrender value, then the maturity amount MB. TodaySt, and for 113
' EntryAge113, must be set before a call.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Net.Mail

Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Net.Mime.DispositionTypeNames
Imports System.Net.Mime.MediaTypeNames

Partial Public Class LSMclass


    ''' <summary>
    ''' Computes plan 113 values at a bonus rate of 80 per thousand of sum assured per year; the
    ''' surrender value is cut by an age-based deduction and the loan value is always zero.
    ''' </summary>
    Public Shared Sub docalculations113(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim MB As Double = 0, Isinforce As Boolean = False, MISGenerated As Boolean = False, xMaturing As Boolean = False, AVnum As Double = 0.0
        ' Sets AorJ to "A" when the commencement month (characters 4-5 of xDOC) is April or later,
        ' and to "J" otherwise.
        AorJ = IIf(Val(Mid(xDOC, 4, 2)) >= 4, "A", "J")
        ' Statuses other than these get all values zeroed and no further calculation.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0.0
            AVnum = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
            Exit Sub
        End If
        ' These fields are shared, so they are cleared here to stop a previous policy's figures
        ' from carrying over.
        VBsavedForMaturity = 0.0
        VestedBonus = 0.0
        SV = 0.0
        LV = 0.0
        MV = 0.0

        Dim mORhORyORq As Integer = 0
        ' xFUP is read as "mm/yyyy" and xDOC as "dd/mm/yyyy". For example, "04/2019" gives 4 +
        ' 2019*12 = 24232 and "15/04/2015" gives 24184, so 48 months have been paid.
        Dim FUPmm As Integer = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        ' Any mode other than Y, H, Q or M leaves this at zero, and the integer Mod below then
        ' raises a DivideByZeroException.
        If xMode = "Y" Then
            mORhORyORq = 12
        ElseIf xMode = "H" Then
            mORhORyORq = 6
        ElseIf xMode = "Q" Then
            mORhORyORq = 3
        ElseIf xMode = "M" Then
            mORhORyORq = 1
        End If

        ' This is True when the paid months do not fill a whole number of installments. For
        ' example, 46 months on quarterly mode gives 46 Mod 3 = 1. In that case every value is
        ' skipped and MV stays at zero.
        xMaturing = CBool((FUPmm - DOCmm) Mod mORhORyORq)

        'Vested R.B.: (Sum total gab paid since policy is in-force.)
        If Not xMaturing Then
            If FUPmm - DOCmm >= 36 Then ' 3 years billed
                ' Integer division truncates, so 42 months gives 3
                ' bonus years.
                Dim NoofbonusyrsPaid As Integer = (FUPmm - DOCmm) \ 12

                ' This reduces to paid months * SA / (PPT*12). For example, 48 months, SA 100000
                ' and PPT 10 give 40000.
                AVnum = CInt((FUPmm - DOCmm) / mORhORyORq * xSA / (xPPT * 12 / mORhORyORq))
                ' With 48 months paid (4 bonus years) and SA 100000, this gives 32000, so AVnum
                ' becomes 72000.
                VestedBonus = (xSA * 80 * NoofbonusyrsPaid) / 1000
                VBsavedForMaturity = VestedBonus ' saving for maturity calculation but END of DURATION
                AVnum += VestedBonus
                Dim mATURITYmmA As Integer = 0
                mATURITYmmA = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                ' This counts the months elapsed up to TodaySt. One month is dropped when today's
                ' day of the month is earlier than the commencement day.
                DURATIONmm = mATURITYmmA - DOCmm
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm -= 1
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
                ' Spare months are rounded: 0-3 add nothing, 4-8 add half a year and 9-11 add a
                ' full year. For example, 65 months gives 5.5 years and 70 months gives 6.
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs += 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs += 1
                End If
                ' Once the rounded duration reaches the premium paying term, no surrender or
                ' maturity value is worked out, and the reset at GPFin zeroes everything.
                Isinforce = CBool(DurationInYrs >= xPPT)
                If Not Isinforce Then
                    If DurationInYrs >= 3 Then
                        FindSVrate(xPPT, DurationInYrs)
                        ' SVrate is read right after FindSVrate is called with the term and the
                        ' rounded duration. It is a percentage of AVnum.
                        SV = (AVnum * SVrate) / 100
                        ' The deduction goes by the age reached today: the entry age and the whole
                        ' years since the start.
                        Dim maturityDate As Date = Now
                        Dim mATURITYyy As Integer = maturityDate.Year * 12 + Today.Month - DOCmm
                        mATURITYyy = (mATURITYyy - mATURITYyy Mod 12) / 12
                        Dim thatant As Integer = 0
                        Dim xDurYrs As Integer = EntryAge113
                        If mATURITYyy <= 0 Then
                            thatant = 0
                        Else
                            xDurYrs += mATURITYyy
                            If xDurYrs < 18 Then
                                thatant = 0
                            ElseIf xDurYrs > 17 And xDurYrs < 20 Then '17,19
                                thatant = 20
                            ElseIf xDurYrs > 19 And xDurYrs < 21 Then '19,20 
                                thatant = 40
                            ElseIf xDurYrs > 20 And xDurYrs < 23 Then '20,22
                                thatant = 70
                            ElseIf xDurYrs > 22 Then
                                thatant = 100
                            End If
                        End If
                        SV -= thatant
                        If SV < 0 Then
                            SV = 0
                        End If
                        LV = 0
                        LV = 0
                    Else
                        AVnum = 0.0
                        VestedBonus = 0.0
                        SV = 0.0
                        LV = 0.0
                    End If
                End If
            Else
                AVnum = 0.0
                VestedBonus = 0.0
                SV = 0.0
                LV = 0.0
            End If
            If Not Isinforce Then
                ' This is the number of whole years paid. For example, 46 months gives 3, leaving
                ' PPT minus 3 years in premiumpayingtermY.
                Dim xdurY As Integer = (FUPmm - DOCmm)
                xdurY -= xdurY Mod 12
                xdurY = xdurY / 12
                Dim premiumpayingtermY As Integer = xPPT - xdurY
                MB = 0.0
                If xdurY >= 3 Then

                    BonuscurrentRate = 80
                    MB = (xSA * BonuscurrentRate * premiumpayingtermY) / 1000

                    FindFAB(xSA, xPPT)
                    Dim FABCrate As Double = 0.0
                    Module8.u.FAB = 0.0
                    ' The maturity amount is 80 per thousand of SA over the policy term, plus the
                    ' getLArate rate per thousand of SA. For example, SA 100000 over a 15-year
                    ' term gives 120000 before that rate is added.
                    MB = (xSA * 80 * Val(xPolTerm)) / 1000
                    FABCrate = getLArate("113", Val(xPolTerm), "M")

                    MB += (Val(xSA) * FABCrate) / 1000
                Else
                    MB = 0.0
                End If
            End If
        End If

' On the in-force path this runs twice. The first pass falls to the reset below, which sets
' MISGenerated and clears Isinforce. The second pass copies MB into MV, and MB is still zero
' because it was never computed.
GPFin:
        If Not Isinforce Then
            ' With xMaturing set and MISGenerated False this is skipped, so MV keeps the zero
            ' set at the start.
            If Not (Not MISGenerated And xMaturing) Then ' report gens once
                MISGenerated = False
                MV = MB
            End If
' GPNext loops at most once: it clears xMaturing and then leaves.
GPNext:
            If Not xMaturing Then
                GoTo GPFINALL
            End If
            xMaturing = False
            GoTo GPNext
        End If
        Isinforce = False
        AVnum = 0.0
        VestedBonus = 0.0
        SV = 0.0
        LV = 0.0
        MV = 0.0
        MISGenerated = True
        GoTo GPFin
GPFINALL:
    End Sub
    ''' <summary>
    ''' Computes plan 114 values at a bonus rate of 100 per thousand. The loan value is derived from
    ''' SV, and the maturity value adds SA, vested bonus and future bonus.
    ''' </summary>
    Public Shared Sub docalculations114(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim MB As Double = 0, Isinforce As Boolean = False, MISGenerated As Boolean = False, xMaturing As Boolean = False, AVnum As Double = 0.0
        AorJ = IIf(Val(Mid(xDOC, 4, 2)) >= 4, "A", "J")
        ' An early return here leaves VBsavedForMaturity and the duration fields as the previous
        ' call set them.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0.0
            AVnum = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
            Exit Sub
        End If
        VBsavedForMaturity = 0.0
        VestedBonus = 0.0
        SV = 0.0
        LV = 0.0
        MV = 0.0

        Dim mORhORyORq As Integer = 0
        Dim FUPmm As Integer = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        If xMode = "Y" Then
            mORhORyORq = 12
        ElseIf xMode = "H" Then
            mORhORyORq = 6
        ElseIf xMode = "Q" Then
            mORhORyORq = 3
        ElseIf xMode = "M" Then
            mORhORyORq = 1
        End If

        xMaturing = CBool((FUPmm - DOCmm) Mod mORhORyORq)

        'Vested R.B.: (Sum total gab paid since policy is in-force.)
        If Not xMaturing Then
            If FUPmm - DOCmm >= 36 Then ' 3 years billed
                Dim NoofbonusyrsPaid As Integer = (FUPmm - DOCmm) \ 12

                AVnum = CInt((FUPmm - DOCmm) / mORhORyORq * xSA / (xPPT * 12 / mORhORyORq))
                ' For example, SA 100000 with 4 bonus years gives 40000. This figure is kept in
                ' VBsavedForMaturity for the maturity sum below.
                VestedBonus = (xSA * 100 * NoofbonusyrsPaid) / 1000
                VBsavedForMaturity = VestedBonus ' saving for maturity calculation but END of DURATION
                AVnum += VestedBonus
                Dim mATURITYmmA As Integer = 0
                mATURITYmmA = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                DURATIONmm = mATURITYmmA - DOCmm
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm -= 1
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs += 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs += 1
                End If
                Isinforce = CBool(DurationInYrs >= xPPT)
                If Not Isinforce Then
                    If DurationInYrs >= 3 Then
                        FindSVrate(xPPT, DurationInYrs)
                        SV = (AVnum * SVrate) / 100
                        Dim LV90per As Double = SV * 0.9
                        ' The loan value is 90% of SV rounded down to a multiple of 250. For
                        ' example, SV 10100 gives 9090, which becomes 9000.
                        LV = LV90per - LV90per Mod 250
                    Else
                        AVnum = 0.0
                        VestedBonus = 0.0
                        SV = 0.0
                        LV = 0.0
                    End If
                End If
            Else
                AVnum = 0.0
                VestedBonus = 0.0
                SV = 0.0
                LV = 0.0
            End If
            If Not Isinforce Then
                Dim xdurY As Integer = (FUPmm - DOCmm)
                xdurY -= xdurY Mod 12
                xdurY = xdurY / 12
                Dim premiumpayingtermY As Integer = xPPT - xdurY
                MB = 0.0
                If xdurY >= 3 Then

                    BonuscurrentRate = 100

                    Dim FutureBonus As Double = (xSA * BonuscurrentRate * premiumpayingtermY) / 1000

                    FindFAB(xSA, xPPT)
                    Dim FABamt As Double = (xSA * FABrate) / 1000
                    FABamt = 0.0
                    ' For example, SA 100000 with PPT 10 and 4 years paid gives a future bonus of
                    ' 100000*100*6/1000 = 60000. Adding the vested 40000 brings MB to 200000.
                    MB = xSA + FABamt + VBsavedForMaturity + FutureBonus
                Else
                    MB = 0.0
                End If
            End If
        End If

GPFin:
        If Not Isinforce Then
            If Not (Not MISGenerated And xMaturing) Then ' report gens once
                MISGenerated = False
                MV = MB
            End If
GPNext:
            If Not xMaturing Then
                GoTo GPFINALL
            End If
            xMaturing = False
            GoTo GPNext
        End If
        Isinforce = False
        AVnum = 0.0
        VestedBonus = 0.0
        SV = 0.0
        LV = 0.0
        MV = 0.0
        MISGenerated = True
        ' After the reset, control returns to GPFin with Isinforce False, so MV receives the
        ' uncomputed MB of zero before the routine exits.
        GoTo GPFin
GPFINALL:
    End Sub


End Class
