' Finds the smallest stepped base amount (PCTemp) at which a plan's computed payment for mode M
' reaches the requested payment PR, and returns it with the payments for every frequency. Plan 835
' is solved directly by flooring PR and multiplying by a fixed factor. Plan 189 passes PR straight
' through. Every other plan reads a per-1000 rate CC from CTPrate.CTPRateTables.TPratesNew, floors
' an estimate of PR / CC * 1000 to a plan-specific step, then raises it one step at a time,
' re-pricing through N5_Val, until the payment picked by M is at least PR. Some plan/amount
' combinations then hand the final amount to Pre_Cal, whose result replaces the array.
Partial Public Class AllCal
    Public Shared Function PCfromPR(PN As Integer, A As Integer, T As Integer, P As Integer, PR As Integer, M As String) As Double()
        PCfromPR = Nothing
        ' Assigning Nothing to a Double gives 0, so PCTemp, CC and APTemp all start at zero.
        Dim PCTemp As Double = Nothing
        Dim Y As Double
        Y = 0
        Dim T00, Y00, Y100, E300, E100 As Double
        T00 = 0 : Y00 = 0 : Y100 = 0 : E300 = 0 : E100 = 0
        Dim T0PP, Y0PP, Y1PP, E3PP, E1PP, CCIncrPP As Double
        T0PP = 0 : Y0PP = 0 : Y1PP = 0 : E3PP = 0 : E1PP = 0 : CCIncrPP = 0
        Dim CC As Double = Nothing
        ' Because APTemp starts at 0, the search loop below runs at least once whenever PR is
        ' positive.
        Dim APTemp As Double = Nothing
        ' Only the first character of M is used, and the Equals tests below are case-sensitive, so
        ' a longer code such as "YX" behaves as "Y".
        M = Mid(M, 1, 1)


        ' Plan 835 needs no rate lookup: PR is floored to a step, raised to a minimum, then
        ' multiplied by payments per year times 10.
        If PN = 835 Then
            If M.Equals("Y") Then
                ' Example: PR 23456 loses 456 and becomes 23000, which is above the 20000 minimum,
                ' so PCTemp is 230000.
                PR = PR - PR Mod 1000
                If PR < 20000 Then PR = 20000
                T00 = PR
                PCTemp = T00 * 1 * 10
            End If

            If M.Equals("H") Then
                ' Example: PR 12500 floors to 12000, is lifted to the 13000 minimum, and gives
                ' PCTemp 13000 * 2 * 10 = 260000.
                PR = PR - PR Mod 1000
                If PR < 13000 Then PR = 13000
                Y00 = PR
                PCTemp = Y00 * 2 * 10
            End If

            If M.Equals("Q") Then
                PR = PR - PR Mod 1000
                If PR < 8000 Then PR = 8000
                Y100 = PR
                PCTemp = Y100 * 4 * 10
            End If

            ' "E" and "M" share one rule and both fill the E100 slot, leaving E300 at 0. Example:
            ' PR 3600 floors to 3500 and gives PCTemp 3500 * 12 * 10 = 420000.
            If M.Equals("E") Or M.Equals("M") Then
                PR = PR - PR Mod 250
                If PR < 3000 Then PR = 3000
                E100 = PR
                PCTemp = E100 * 12 * 10
            End If

            ' This branch returns a 7-element array (T00, Y00, Y100, E300, E100, Y, PCTemp),
            ' shorter than the 13-element array the other plans return.
            Dim PCfromPRTemp(6) As Double
            PCfromPRTemp = {T00, Y00, Y100, E300, E100, Y, PCTemp}
            PCfromPR = PCfromPRTemp
            Exit Function
        End If

        If PN <> 189 Then

            ' CC is a rate per 1000 of base amount, keyed on the plan, T, P and A passed as
            ' strings.
            CC = CTPrate.CTPRateTables.TPratesNew(Convert.ToString(PN), Convert.ToString(T), Convert.ToString(P), Convert.ToString(A))
            ' This first estimate inverts payment = CC * base / 1000. Example: PR 5100 with CC 40
            ' gives 127500.
            Dim tempPC = PR / CC * 1000
            ' Select Case True runs only the first case whose test holds. This floors the estimate
            ' to the plan's step, so the search starts at or below it. Under Case Else, 127500
            ' becomes 125000.
            Select Case True
                Case PN = 822, PN = 823, PN = 922, PN = 923
                    PCTemp = (tempPC) - (tempPC Mod 100000)
                Case PN = 830 Or PN = 831 Or PN = 932 Or PN = 933, PN = 934 And tempPC >= 100000, PN = 936, PN = 938
                    PCTemp = (tempPC) - (tempPC Mod 10000)
                Case PN = 937, PN = 941
                    PCTemp = (tempPC) - (tempPC Mod 20000)
                Case PN = 905
                    PCTemp = tempPC - tempPC Mod 100000
                Case PN = 945 Or PN = 860
                    PCTemp = tempPC - tempPC Mod 25000
                Case PN = 947
                    PCTemp = tempPC - tempPC Mod 500000
                Case PN = 853 AndAlso P = 1 AndAlso tempPC <= 900000
                    PCTemp = tempPC - tempPC Mod 20000
                Case PN = 853 AndAlso P = 1 AndAlso tempPC > 900000
                    PCTemp = tempPC - tempPC Mod 50000
                Case PN = 853 AndAlso P = 5 AndAlso tempPC <= 900000
                    PCTemp = tempPC - tempPC Mod 20000
                Case PN = 853 AndAlso P = 5 AndAlso tempPC > 900000
                    PCTemp = tempPC - tempPC Mod 25000
                Case PN = 861 AndAlso P = 1 AndAlso PCTemp <= 900000, PN = 953 AndAlso P = 1 AndAlso PCTemp <= 900000
                    PCTemp -= PCTemp Mod 25000
                Case PN = 861 AndAlso P = 1 AndAlso PCTemp > 900000, PN = 953 AndAlso P = 1 AndAlso PCTemp > 900000
                    PCTemp -= PCTemp Mod 50000
                Case PN = 861 AndAlso P = 5 AndAlso PCTemp <= 900000, PN = 953 AndAlso P = 5 AndAlso PCTemp <= 900000
                    PCTemp -= PCTemp Mod 25000
                Case PN = 861 AndAlso P = 5 AndAlso PCTemp > 900000, PN = 953 AndAlso P = 5 AndAlso PCTemp > 900000
                    PCTemp -= PCTemp Mod 25000
                Case Else
                    PCTemp = tempPC - tempPC Mod 5000
            End Select

            ' Each pass adds one step before pricing, so the first amount tried is one step above
            ' the floored start (125000 becomes 130000 under Case Else). The loop ends only when
            ' the payment chosen by M reaches PR.
            Do While APTemp < PR
                ' The step sizes match the flooring steps above, so PCTemp stays a multiple of its
                ' step. For 853, 861 and 953 the step depends on the current PCTemp against
                ' 900000, so it can change during the search.
                Select Case True
                    Case PN = 822, PN = 823, PN = 922, PN = 923
                        PCTemp = (PCTemp) + 100000
                    Case PN = 830, PN = 831, PN = 932, PN = 933, PN = 934 And PCTemp >= 100000, PN = 936, PN = 938
                        PCTemp = (PCTemp) + 10000
                    Case PN = 937, PN = 941
                        PCTemp = (PCTemp) + 20000
                    Case PN = 905
                        PCTemp = PCTemp + 100000
                    Case PN = 943 And PCTemp > 150000
                        PCTemp = PCTemp + 10000
                    Case PN = 946 And PCTemp < 300000
                        PCTemp = PCTemp + 10000
                    Case PN = 946 And PCTemp >= 300000
                        PCTemp = PCTemp + 10000
                    Case PN = 947
                        PCTemp = PCTemp + 500000
                    Case PN = 945 Or PN = 860
                        PCTemp = PCTemp + 25000
                    Case PN = 944 And PCTemp > 150000
                        PCTemp = PCTemp + 10000
                    Case PN = 953 AndAlso P = 1 AndAlso PCTemp <= 900000, PN = 853 AndAlso P = 1 AndAlso PCTemp <= 900000
                        PCTemp = (PCTemp) + 20000
                    Case PN = 953 AndAlso P = 1 AndAlso PCTemp > 900000, PN = 853 AndAlso P = 1 AndAlso PCTemp > 900000
                        PCTemp = (PCTemp) + 50000
                    Case PN = 953 AndAlso P = 5 AndAlso PCTemp <= 900000, PN = 853 AndAlso P = 5 AndAlso PCTemp <= 900000
                        PCTemp = (PCTemp) + 20000
                    Case PN = 953 AndAlso P = 5 AndAlso PCTemp > 900000, PN = 853 AndAlso P = 5 AndAlso PCTemp > 900000
                        PCTemp = (PCTemp) + 25000
                    Case PN = 861 AndAlso P = 1 AndAlso PCTemp <= 900000
                        PCTemp = (PCTemp) + 25000
                    Case PN = 861 AndAlso P = 1 AndAlso PCTemp > 900000
                        PCTemp = (PCTemp) + 50000
                    Case PN = 861 AndAlso P = 5 AndAlso PCTemp <= 900000
                        PCTemp = (PCTemp) + 25000
                    Case PN = 861 AndAlso P = 5 AndAlso PCTemp > 900000
                        PCTemp = (PCTemp) + 50000
                    Case Else
                        PCTemp = (PCTemp) + 5000
                End Select
                ' N5 is recomputed for every candidate amount, with PCTemp rounded to Integer by
                ' CInt.
                Dim N5 As Double = N5_Val(PN, CInt(PCTemp), T, P)
                ' For these plans each payment applies a percentage to CC (2, 1, 0, -5 and 0,
                ' where a negative value raises the rate), subtracts N5, scales by PCTemp/1000 and
                ' divides by 1, 2, 4, 12 or 12 payments. Example: CC 40, N5 2, PCTemp 130000 gives
                ' T00 = round(37.2 * 130) = 4836 and E300 = round(40 * 130 / 12) = 433.
                If PN = 914 OrElse PN = 915 OrElse PN = 920 OrElse PN = 921 OrElse PN = 918 OrElse PN = 927 OrElse PN = 830 OrElse PN = 932 OrElse PN = 933 OrElse PN = 934 OrElse PN = 936 OrElse PN = 938 OrElse PN = 941 OrElse PN = 943 OrElse PN = 944 OrElse PN = 945 OrElse PN = 947 Then
                    T00 = Math.Round(((CC - (CC * 2 / 100) - N5) * PCTemp) / 1000 / 1)
                    Y00 = Math.Round(((CC - (CC * 1 / 100) - N5) * PCTemp) / 1000 / 2)
                    Y100 = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 4)
                    E300 = Math.Round(((CC - (CC * -5 / 100) - N5) * PCTemp) / 1000 / 12)
                    E100 = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 12)

                    ' The PP values use the same percentages without subtracting N5 and without
                    ' rounding. They are returned alongside the net payments.
                    T0PP = ((CC - (CC * 2 / 100) - 0) * PCTemp) / 1000 / 1
                    Y0PP = ((CC - (CC * 1 / 100) - 0) * PCTemp) / 1000 / 2
                    Y1PP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 4
                    E3PP = ((CC - (CC * -5 / 100) - 0) * PCTemp) / 1000 / 12
                    E1PP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 12
                ElseIf PN = 861 AndAlso P = 5 Then
                    T00 = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 1)
                    Y00 = Math.Round(((CC - (CC * -1.5 / 100) - N5) * PCTemp) / 1000 / 2)
                    Y100 = Math.Round(((CC - (CC * -2.5 / 100) - N5) * PCTemp) / 1000 / 4)
                    E300 = Math.Round(((CC - (CC * -3 / 100) - N5) * PCTemp) / 1000 / 12)
                    E100 = Math.Round(((CC - (CC * -3 / 100) - N5) * PCTemp) / 1000 / 12)

                    T0PP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 1
                    Y0PP = ((CC - (CC * -1.5 / 100) - 0) * PCTemp) / 1000 / 2
                    Y1PP = ((CC - (CC * -2.5 / 100) - 0) * PCTemp) / 1000 / 4
                    E3PP = ((CC - (CC * -3 / 100) - 0) * PCTemp) / 1000 / 12
                    E1PP = ((CC - (CC * -3 / 100) - 0) * PCTemp) / 1000 / 12
                ElseIf PN = 861 AndAlso P = 1 Then
                    Y = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 1)
                    CCIncrPP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 1
                ElseIf PN = 818 AndAlso P = 1 Then
                    Y = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 1)
                    CCIncrPP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 1
                ElseIf PN = 916 Then
                    ' Here N5 is a percentage of CC, not an amount per 1000. Example: CC 50, N5 4,
                    ' PCTemp 40000 gives round(48 * 40) = 1920.
                    Y = Math.Round(((CC - (CC * N5 / 100)) * PCTemp) / 1000)
                    CCIncrPP = ((CC - (CC * 0 / 100)) * PCTemp) / 1000
                ElseIf PN = 917 Then
                    ' For plan 917, N5 is subtracted once from the whole payment instead of from
                    ' the rate.
                    Y = Math.Round((CC * (PCTemp / 1000)) - N5)
                    CCIncrPP = ((CC * (PCTemp / 1000)) - 0)
                ElseIf PN = 822 OrElse PN = 823 OrElse PN = 922 OrElse PN = 923 OrElse PN = 905 Then
                    T00 = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 1)
                    Y00 = Math.Round(((CC - (CC * -2 / 100) - N5) * PCTemp) / 1000 / 2)

                    T0PP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 1
                    Y0PP = ((CC - (CC * -2 / 100) - 0) * PCTemp) / 1000 / 2
                ElseIf PN = 826 Then
                    If PCTemp <= 145000 Then
                        Y = CC * (PCTemp / 1000)
                        CCIncrPP = CC * (PCTemp / 1000)
                    End If

                    If PCTemp >= 150000 AndAlso PCTemp <= 395000 Then
                        Y = ((CC - 15) * (PCTemp / 1000))
                        CCIncrPP = CC * (PCTemp / 1000)
                    End If

                    If PCTemp >= 400000 Then
                        Y = ((CC - 20) * (PCTemp / 1000))
                        CCIncrPP = CC * (PCTemp / 1000)
                    End If
                    Y = Math.Round(Y)
                ElseIf PN = 831 Then
                    If PCTemp <= 190000 Then
                        Y = CC * (PCTemp / 1000)
                        CCIncrPP = CC * (PCTemp / 1000)
                    End If

                    If PCTemp >= 200000 AndAlso PCTemp <= 390000 Then
                        Y = ((CC - 15) * (PCTemp / 1000))
                        CCIncrPP = CC * (PCTemp / 1000)
                    End If

                    If PCTemp >= 400000 Then
                        Y = ((CC - 20) * (PCTemp / 1000))
                        CCIncrPP = CC * (PCTemp / 1000)
                    End If
                    Y = Math.Round(Y)
                ElseIf PN = 937 Then
                    Y = ((CC - N5) * (PCTemp / 1000))
                    CCIncrPP = CC * (PCTemp / 1000)
                    Y = Math.Round(Y)
                ElseIf PN = 946 Then
                    Y = ((CC - N5) * (PCTemp / 1000))
                    CCIncrPP = CC * (PCTemp / 1000)
                    Y = Math.Round(Y)
                End If

                ' Plan 953 with P = 5 is outside the chain above, so it is priced in this separate
                ' block.
                If PN = 953 AndAlso P = 5 Then
                    T00 = Math.Round(((CC - (CC * 0 / 100) - N5) * PCTemp) / 1000 / 1)
                    Y00 = Math.Round(((CC - (CC * -2 / 100) - N5) * PCTemp) / 1000 / 2)
                    Y100 = Math.Round(((CC - (CC * -3 / 100) - N5) * PCTemp) / 1000 / 4)
                    E300 = Math.Round(((CC - (CC * -3.5 / 100) - N5) * PCTemp) / 1000 / 12)
                    E100 = Math.Round(((CC - (CC * -3.5 / 100) - N5) * PCTemp) / 1000 / 12)

                    T0PP = ((CC - (CC * 0 / 100) - 0) * PCTemp) / 1000 / 1
                    Y0PP = ((CC - (CC * -2 / 100) - 0) * PCTemp) / 1000 / 2
                    Y1PP = ((CC - (CC * -3 / 100) - 0) * PCTemp) / 1000 / 4
                    E3PP = ((CC - (CC * -3.5 / 100) - 0) * PCTemp) / 1000 / 12
                    E1PP = ((CC - (CC * -3.5 / 100) - 0) * PCTemp) / 1000 / 12
                End If
                If PN = 853 AndAlso P = 1 Then
                    ' This value stays unrounded, unlike most of the payments above.
                    Y = ((CC - N5) * (PCTemp / 1000))
                    CCIncrPP = CC * (PCTemp / 1000)
                End If

                ' This picks the payment that is compared to PR. Note that "M" maps to E300 and
                ' "E" maps to E100, unlike the 835 branch, where both use one rule.
                If M.Equals("Y") Then APTemp = T00
                If M.Equals("H") Then APTemp = Y00
                If M.Equals("Q") Then APTemp = Y100
                If M.Equals("M") Then APTemp = E300
                If M.Equals("E") Then APTemp = E100
                If M.Equals("S") Then APTemp = Y
            Loop
        End If

        ' Plan 189 skips pricing: PR is returned as both the payment and the amount.
        If PN = 189 Then
            T00 = 0 : Y00 = 0 : Y100 = 0 : E300 = 0 : E100 = 0 : Y = PR : PCTemp = PR
        End If

        ' Slots 0 to 5 hold the net payments, slot 6 holds the amount found, and slots 7 to 12
        ' hold the PP values without N5.
        Dim PCfromPRTemp2(12) As Double
        PCfromPRTemp2 = {T00, Y00, Y100, E300, E100, Y, PCTemp, T0PP, Y0PP, Y1PP, E3PP, E1PP, CCIncrPP}
        PCfromPR = PCfromPRTemp2
        ' When the amount found lies outside the listed bounds for its plan (and, for 916 and 818,
        ' for its T), the array just built is discarded. The result of Pre_Cal is returned in its
        ' place.
        If PN = 853 AndAlso PCTemp < 100000 OrElse
            PN = 914 AndAlso PCTemp < 100000 OrElse
            PN = 915 AndAlso PCTemp < 100000 OrElse
            PN = 920 AndAlso PCTemp < 100000 OrElse
            PN = 921 AndAlso PCTemp < 100000 OrElse
            PN = 917 AndAlso PCTemp < 50000 OrElse
            PN = 922 AndAlso PCTemp < 600000 OrElse
            PN = 922 AndAlso PCTemp > 2400000 OrElse
            PN = 923 AndAlso PCTemp < 2500000 OrElse
            PN = 916 AndAlso T = 9 AndAlso PCTemp < 35000 OrElse
            PN = 916 AndAlso T = 12 AndAlso PCTemp < 50000 OrElse
            PN = 916 AndAlso T = 15 AndAlso PCTemp < 70000 OrElse
            PN = 818 AndAlso T = 1 AndAlso PCTemp < 150000 OrElse
            PN = 818 AndAlso T <> 1 AndAlso PCTemp < 100000 OrElse
            PN = 827 And PCTemp < 75000 OrElse
            PN = 827 And PCTemp > 200000 OrElse
            PN = 826 And PCTemp < 60000 OrElse
            PN = 830 AndAlso PCTemp < 300000 OrElse
            PN = 932 AndAlso PCTemp < 100000 OrElse
            PN = 831 AndAlso PCTemp < 75000 OrElse
            PN = 933 AndAlso PCTemp < 100000 OrElse
            PN = 934 AndAlso PCTemp < 75000 OrElse
            PN = 936 AndAlso PCTemp < 200000 OrElse
            PN = 937 AndAlso PCTemp < 100000 OrElse
            PN = 938 AndAlso PCTemp < 150000 OrElse
            PN = 941 AndAlso PCTemp < 100000 OrElse
            PN = 941 AndAlso PCTemp > 500000 OrElse
            PN = 943 AndAlso PCTemp > 300000 OrElse
            PN = 944 AndAlso PCTemp > 300000 OrElse
            PN = 943 AndAlso PCTemp < 75000 OrElse
            PN = 944 AndAlso PCTemp < 75000 OrElse
            PN = 945 AndAlso PCTemp < 200000 OrElse
            PN = 947 AndAlso PCTemp < 10000000 Then
            ' PCTemp is truncated with Fix before conversion, so a fractional amount is cut down
            ' rather than rounded.
            PCfromPR = Pre_Cal(PN, A, T, P, CInt(Fix(PCTemp)))
        End If
    End Function
End Class
