' Works out the surrender value SV, loan value LV and maturity value MV of a policy under plans
' 154 to 157, with every date reduced to a month count. Other status codes, and premiums not paid
' up to a whole instalment, end with these values zeroed. FindPaidUpFactorMB and FindSVrate set
' the factor and rate used here. The loops at the end settle MV, which keeps PrError or is zeroed.
Imports System.Data.SQLite
Imports System.Net.Mail
Imports System.Security
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Net.Dns
Imports System.Management

Partial Public Class LSMclass

    'everything is based in Modes of Months
    Public Shared Sub docalculations154_155_156_157(ByVal StatusCode As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object)

        Dim PrError As Double
        Dim NoHead As Boolean
        NoHead = False
        Dim BreakingTheLoop As Boolean = False
        Dim AlreadyAskedThis As Boolean = False
        Dim nextdue As Boolean = False
        Dim SAOfEG As Double
        SAOfEG = 0.0
        VBsavedForMaturity = 0.0

        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' Only these status codes are valued; any other code leaves all four values at zero.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            SAOfEG = 0.0
            SAOfEG = 0.0
            SV = 0.0
            LV = 0.0
            MV = 0.0
        Else

            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)
            Dim Mthz0 As Integer = 0


            ' Month count is month plus year times 12; FUP is read as mm/yyyy and DOC as
            ' dd/mm/yyyy, so 10/2019 gives 24238 and 01/04/2015 gives 24184.
            Dim FUPmm As Integer = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12




            If xMode = "Y" Then
                Mthz0 = 12
            ElseIf xMode = "H" Then
                Mthz0 = 6
            ElseIf xMode = "Q" Then
                Mthz0 = 3
            ElseIf xMode = "M" Then
                Mthz0 = 1
            End If


            ' With those counts the gap is 54 months, so mode H (6) gives False and mode Y (12)
            ' gives True; True ends with every value zeroed.
            nextdue = Not ((FUPmm - DOCmm) Mod Mthz0 = 0)

            If nextdue = False Then


                If (FUPmm - DOCmm >= 3 * 12) Then

                    Dim ddd As Integer = FUPmm - DOCmm
                    ddd = (ddd - ddd Mod 12) / 12
                    FindPaidUpFactorMB(xPlanCode, ddd)


                    SAOfEG = xSA * PaidUpFactorMB / 1000
                    ' Vested bonus is 65 per 1000 sum assured per year. For example, 100000 over 5
                    ' years gives 32500. This is added to the value from the line above.
                    Dim VestedBonus As Double = ((xSA * 65) / 1000) * ddd
                    VBsavedForMaturity = VestedBonus
                    SAOfEG = SAOfEG + VestedBonus

                    Dim Mth0 As Integer = 0

                    Mth0 = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12 : DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = Mth0 - DOCmm
                    ' Duration runs from DOC to TodaySt, one month less when today's day is before
                    ' the commencement day.
                    If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
                    DurationInMonths = DURATIONmm Mod 12 : DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' Rounds to half years: 5 years 3 months stays 5, 5 years 7 months gives 5.5,
                    ' and 5 years 10 months gives 6.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    ' Once the duration reaches the term, MV is not computed and the closing loop
                    ' zeroes all values, but VBsavedForMaturity keeps the vested bonus.
                    BreakingTheLoop = DurationInYrs >= xPolTerm
                    If BreakingTheLoop = False Then

                        If DurationInYrs >= 3.0 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = SAOfEG * SVrate / 100
                            LV = SV * 0.9
                            ' Loan value is 90 percent of SV, rounded down to a multiple of 250:
                            ' SV 10300 gives 9270, then 9250.
                            LV = LV - LV Mod 250
                        Else
                            SAOfEG = 0.0
                            SAOfEG = 0.0

                            SV = 0
                            LV = 0
                        End If

                    End If


                Else
                    SAOfEG = 0.0
                    SAOfEG = 0.0
                    SV = 0.0
                    LV = 0.0
                End If

                If BreakingTheLoop = False Then


                    Dim YrAloneD, YrAlone, RiskTerm As Integer : Dim PrRate1 As Double
                    YrAloneD = FUPmm - DOCmm : YrAloneD = YrAloneD - (YrAloneD Mod 12) : YrAlone = YrAloneD / 12

                    RiskTerm = xPolTerm - YrAlone
                    PrError = 0.0
                    If YrAlone < 3 Then
                        ' Today.Year*12-6 is June of last year as a month count, so with under
                        ' three years paid, a FUP before then zeroes MV.
                        NoHead = FUPmm < Today.Year * 12 - 6
                    End If

                    If NoHead = False Then


                        BonuscurrentRate = 65

                        ' Bonus at 65 per 1000 for each year still to run.
                        PrRate1 = xSA * BonuscurrentRate * RiskTerm / 1000


                        Select Case xPlanCode
                            Case 154
                                FABrate = 120
                            Case 155
                                FABrate = 100
                            Case 156
                                FABrate = 70
                            Case 157
                                FABrate = 70
                        End Select


                        Dim AppRate As Double

                        ' Plan 154, sum assured 100000, five years paid of fifteen: 40000 plus
                        ' 12000 plus 32500 vested plus 65000 future bonus gives PrError 149500.
                        AppRate = (xSA * FABrate) / 1000
                        ' VBsavedForMaturity is shared; it is cleared at the start of each call
                        ' and set only above.
                        PrError = xSA * 0.4 + AppRate + VBsavedForMaturity + PrRate1


                    End If

                End If
            End If
        End If
        ' On the normal path MV takes PrError and the method returns on the first pass. Matured or
        ' off-cycle cases first go through the zeroing block, and a NoHead case clears PrError, so
        ' MV ends at zero.
        Do
            If NoHead = False Then
                Do
                    If BreakingTheLoop = False Then
                        If Not (AlreadyAskedThis = False AndAlso nextdue = True) Then
                            AlreadyAskedThis = False
                            MV = PrError
                        End If
                        Do
                            If nextdue = False Then Exit Sub
                            nextdue = False
                            Exit Do
                        Loop
                    End If
                    BreakingTheLoop = False
                    SAOfEG = 0.0
                    SAOfEG = 0.0
                    SV = 0.0
                    LV = 0.0
                    MV = 0.0
                    AlreadyAskedThis = True
                Loop While AlreadyAskedThis
            End If
            NoHead = False
            PrError = 0.0
            AlreadyAskedThis = True
        Loop While AlreadyAskedThis



    End Sub

End Class
