' Computes a bonus, a value proportional to premiums paid and a rate-based value for one policy,
' then stores and displays them. Dates are read by character position: xDOC and txttoday as
' day/month/year text, xFUP as month/year, each turned into a month count of year*12+month so that
' subtracting two gives elapsed months. Results go into form-level fields (VestedBonus, SV, LV,
' MV) and the local val7 and dd. All of them are passed to DoUpdatePolmasWithvalues, after which
' ShowData refreshes the form for the policy.
Imports PdfSharp
Imports System.Data.SQLite
Imports System.Net.Http
Imports AxAcroPDFLib

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub docalculations169(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm,
                                ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC,
                                ByVal xFUP)

        Dim retn As Boolean
        retn = False
        Dim val7 As Double
        val7 = 0
        Dim tmmrr As Integer
        Dim tmmrr1 As Integer
        Dim tmmrr2 As Integer
        Dim tmmrr3 As Integer
        Dim dd As Double
        Dim annivyrs As Integer


        Dim xptpolicy1 As Boolean
        Dim missedprems As Integer

        Dim aorEpolicy As Boolean
        ' A commencement month of April or later sets AorJ to "A"; January to March sets "J".
        aorEpolicy = Val(Mid(xDOC, 4, 2)) >= 4

        If aorEpolicy = True Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        'if out of 21,31,41,42,32,33 then do following
        xptpolicy1 = Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" _
            Or StatusCode = "32" Or StatusCode = "33")
        ' A status outside the six listed zeroes every value, and the save step below still runs
        ' with dd left at 0.
        If xptpolicy1 = True Then
            VestedBonus = 0
            val7 = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            tmmrr = Mid(xFUP, 1, 2)
            tmmrr2 = Mid(xFUP, 4, 4)

            tmmrr1 = tmmrr2 * 12 + tmmrr

            tmmrr = Mid(xDOC, 4, 2)
            tmmrr2 = Mid(xDOC, 7, 4)
            tmmrr3 = tmmrr1 - (tmmrr + tmmrr2 * 12)
            ' Drops partial years. For example, DOC 8/2015 (24188) and FUP 3/2024 (24291) differ
            ' by 103 months, which truncates to 96, so annivyrs is 8.
            tmmrr3 = tmmrr3 - tmmrr3 Mod 12
            annivyrs = tmmrr3 / 12

            xptpolicy1 = annivyrs < 6

            If xptpolicy1 = True Then
                ' Each of the first five completed years earns 50 per thousand of the sum assured.
                VestedBonus = xSA * 50 * annivyrs / 1000
            Else
                xptpolicy1 = xPolTerm < 11
                If xptpolicy1 = True Then
                    ' Years beyond the fifth earn 32, 34, 36 or 38 per thousand, depending on the
                    ' term band. For example, with SA 100000, term 15 and 8 years, the bonus is
                    ' 25000 + 100000*34*3/1000 = 35200.
                    VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 32 * (annivyrs - 5) / 1000)
                Else
                    xptpolicy1 = xPolTerm > 10 And xPolTerm < 16
                    If xptpolicy1 = True Then
                        VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 34 * (annivyrs - 5) / 1000)
                    Else
                        xptpolicy1 = xPolTerm > 15 And xPolTerm < 21
                        If xptpolicy1 = True Then
                            VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 36 * (annivyrs - 5) / 1000)
                        Else
                            xptpolicy1 = xPolTerm > 20
                            If xptpolicy1 = True Then
                                VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 38 * (annivyrs - 5) / 1000)
                            End If
                        End If
                    End If
                End If
            End If


            VBsavedForMaturity = VestedBonus
            Dim fupmonth As Integer
            fupmonth = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            ' Months per installment. Any other mode leaves fupmonth at 0.
            If xMode = "Y" Then
                fupmonth = 12
            ElseIf xMode = "H" Then
                fupmonth = 6
            ElseIf xMode = "Q" Then
                fupmonth = 3
            ElseIf xMode = "M" Then
                fupmonth = 1
            End If
            ' Values are computed only when the elapsed months fall on an installment boundary and
            ' at least three years have passed.
            If ((FUPmm - DOCmm) Mod fupmonth) = 0 Then
                If (FUPmm - DOCmm) >= 36 Then
                    ' Installments paid over total installments, times SA, rounded by CInt. For
                    ' example, 48 months quarterly gives 16 of 20*12/3 = 80, so 100000*16/80 =
                    ' 20000.
                    val7 = CInt(((FUPmm - DOCmm) / fupmonth) * xSA / (xPPT * 12 / fupmonth))
                    val7 = val7 + VestedBonus
                    Dim todayMonthnumber As Integer
                    todayMonthnumber = 0

                    todayMonthnumber = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = (todayMonthnumber - DOCmm)

                    ' If today's day is before the commencement day, the current month is not yet
                    ' complete.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' Leftover months of 0–3 round down, 4–8 add half a year and 9–11 add a full
                    ' year. For example, 4 years 5 months becomes 4.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If
                    ' retn is True once the rounded duration reaches the term, and the loop below
                    ' then zeroes the values.
                    retn = (DurationInYrs >= xPolTerm)

                    If retn = False Then
                        If DurationInYrs >= 3 Then
                            ' SVrate, looked up for the term and rounded duration, is applied as a
                            ' percentage of val7.
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = (val7 * SVrate) / 100
                        Else
                            val7 = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    val7 = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If retn = False Then
                    FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    tmmrr2 = (FUPmm - DOCmm)

                    tmmrr2 = tmmrr2 - tmmrr2 Mod 12
                    missedprems = tmmrr2 / 12
                    tmmrr3 = xPolTerm - missedprems
                    dd = 0
                    ' With at least three whole years paid, dd is SA plus the bonus run to full
                    ' term. For example, with SA 100000 and term 15, dd = 100000 + 25000 +
                    ' 10*34*100 = 159000.
                    If missedprems >= 3 Then
                        Dim d As Double
                        Dim vbsum2, j As Double
                        d = 50 * xSA * 5 / 1000
                        j = 0
                        If xPolTerm < 11 Then 'changed from 15 to 11 on 7 sep, 2018
                            j = 32
                        ElseIf xPolTerm > 10 And xPolTerm < 16 Then
                            j = 34
                        ElseIf xPolTerm > 15 And xPolTerm < 21 Then
                            j = 36
                        ElseIf xPolTerm > 20 Then
                            j = 38
                        End If
                        vbsum2 = (xPolTerm - 5) * j * xSA / 1000
                        dd = xSA + d + vbsum2
                    Else
                        dd = 0
                    End If
                End If
            End If
        End If
        ' Runs at most twice. On a matured policy the first pass clears retn and zeroes the
        ' values, so the second pass saves those zeros with dd unchanged.
        Do
            If retn = False Then
                LV = 0
                DoUpdatePolmasWithvalues(xPol, VestedBonus, val7, SV, LV, dd)
                ShowData(xPol)
                Exit Do
            End If
            retn = False
            txtPolTerm.Focus()
            val7 = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Loop While True
    End Sub


End Class
