' Finds the sum assured whose instalment premium first reaches the gross premium typed into
' txtPrm, for the plan code in txtPlanCode. It looks up the rate once, then searches upward in
' four stages of 1,000,000, 500,000, 100,000 and 5,000. After each of the first three stages it
' steps back once, so the next, finer stage starts below the target. Each step recomputes the
' premium from the mode, the rebates and the sum assured. The result goes to txtSA, txtPrm and the
' survival-benefit box, and then CalMaturityAmount runs. For plan "91", the sum assured is capped
' at 1,000,000.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub CalSAfromPrm075()
        Dim Flag As Boolean = False
        Dim Flag2 As Boolean = False
        ' NOPP is the number of instalments per year that the yearly premium is divided by. NBD
        ' stays 0 unless the plan is "75".
        Dim Polterm, PPT, NOPP, NBD As Integer
        Dim SA, Rebate, RebateOnSa As Double
        Dim sex, Mode As String
        sex = txtPlanCode.Text
        Polterm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        Mode = ComboMode.Text
        NBD = 0
        SA = 0
        Dim GrossPremium As Double = Val(txtPrm.Text)
        Dim PremiumAfterTax As Double = 0

        ' Plan "75" starts the search from 45000 instead of 0, and only that plan passes a rounded
        ' txtNBD value into the rate lookup.
        If sex = "75" Then
            SA = 45000
            NBD = Math.Round(Val(txtNBD.Text))
        End If

        ' TPrate is a class field read by every premium formula below. It is looked up once here,
        ' so all stages use the same rate.
        TPrate = TPrates.TPRateTables.TPratesNew((sex), (Polterm), (PPT), (NBD))
        ' Coarse stage: it stops at the first multiple of 1,000,000 above the start whose premium
        ' reaches GrossPremium.
        While PremiumAfterTax < GrossPremium
            SA = SA + 1000000
            NOPP = 0
            ' Mode letters Y and S give 1 instalment, H gives 2, Q gives 4 and M gives 12. Any
            ' other first letter leaves NOPP at 0.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                NOPP = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                NOPP = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                NOPP = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                NOPP = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                NOPP = 12
            End If

            Rebate = 0
            ' Rebate is a percentage of the rate, and only plan "75" gets one. Yearly gets 3,
            ' half-yearly gets 1.5, and a mode starting "Mon" gets -5, which raises the rate by
            ' 5%. Other modes get 0.
            If sex = "75" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Rebate = 3
                ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                    Rebate = 0
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then Rebate = -5
                Else
                    Rebate = 1.5
                End If
            End If

            RebateOnSa = 0
            ' RebateOnSa is subtracted per thousand of sum assured. It is 0 below 55000, 1 from
            ' 55000 to 100000, and 2 above that.
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    RebateOnSa = 1
                Else
                    RebateOnSa = 2
                End If
            Else
                RebateOnSa = 0
            End If

            ' Mode S never gets the sum-assured rebate.
            If Mid(ComboMode.Text, 1, 1) = "S" Then RebateOnSa = 0

            ' For example, with TPrate 50, yearly mode and SA 445000, the rate is 50 - 1.5 - 2 =
            ' 46.5. The premium is 46.5 * 445 = 20692.5, and Math.Round gives 20692.
            PremiumAfterTax = (TPrate - ((TPrate * Rebate) / 100) - RebateOnSa) * SA / 1000
            PremiumAfterTax = Math.Round(PremiumAfterTax / NOPP)
        End While
        ' Stepping back leaves SA at the last value whose premium was below target, or at the
        ' start value if the first step already reached it.
        SA = SA - 1000000

        PremiumAfterTax = 0
' This GoTo loop runs its body at least once, adding 500,000 before it tests the premium.
LableCalc075H:
        SA = SA + 500000
        NOPP = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            NOPP = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            NOPP = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            NOPP = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            NOPP = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            NOPP = 12
        End If

        Rebate = 0
        If sex = "75" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                Rebate = 0
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then Rebate = -5
            Else
                Rebate = 1.5
            End If
        End If

        RebateOnSa = 0
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then
                RebateOnSa = 1
            Else
                RebateOnSa = 2
            End If
        Else
            RebateOnSa = 0
        End If

        If Mid(ComboMode.Text, 1, 1) = "S" Then RebateOnSa = 0

        PremiumAfterTax = (TPrate - ((TPrate * Rebate) / 100) - RebateOnSa) * SA / 1000
        PremiumAfterTax = Math.Round(PremiumAfterTax / NOPP)
        If PremiumAfterTax < GrossPremium Then
            GoTo LableCalc075H
        End If
        ' Step back again so the 100,000 stage starts below the target.
        SA = SA - 500000


        PremiumAfterTax = 0
LableCalc075Q:
        ' With TPrate 50, yearly mode and a target of 20000, this stage goes 145000, 245000,
        ' 345000 and 445000. At 445000 the premium of 20692 stops it, and SA falls back to 345000.
        SA = SA + 100000
        NOPP = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            NOPP = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            NOPP = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            NOPP = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            NOPP = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            NOPP = 12
        End If

        Rebate = 0
        If sex = "75" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                Rebate = 0
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then Rebate = -5
            Else
                Rebate = 1.5
            End If
        End If

        RebateOnSa = 0
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then
                RebateOnSa = 1
            Else
                RebateOnSa = 2
            End If
        Else
            RebateOnSa = 0
        End If

        If Mid(ComboMode.Text, 1, 1) = "S" Then RebateOnSa = 0

        PremiumAfterTax = (TPrate - ((TPrate * Rebate) / 100) - RebateOnSa) * SA / 1000
        PremiumAfterTax = Math.Round(PremiumAfterTax / NOPP)
        If PremiumAfterTax < GrossPremium Then
            GoTo LableCalc075Q
        End If

        SA = SA - 100000

        PremiumAfterTax = 0
        ' For plan "91", an SA already over 1,000,000 here skips the fine stage and goes to the
        ' cap block below.
        If sex = "91" Then
            If SA > 1000000 Then Flag = True
        End If

        If Not Flag Then
            ' Fine stage: nothing steps back afterwards, so the final SA is the first multiple of
            ' 5000 whose premium reaches the target. In the example, 430000 gives 19995 and 435000
            ' gives 20228, so SA ends at 435000.
            While PremiumAfterTax < GrossPremium
                SA = SA + 5000
                If sex = "91" Then
                    ' If plan "91" crosses 1,000,000 during the fine stage, SA is clamped and the
                    ' results are written here. This cap path has no S case for NOPP and does not
                    ' zero RebateOnSa for mode S.
                    If SA > 1000000 Then
                        SA = 1000000
                        NOPP = 0
                        If Mid(ComboMode.Text, 1, 1) = "Y" Then
                            NOPP = 1
                        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                            NOPP = 2
                        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                            NOPP = 4
                        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                            NOPP = 12
                        End If
                        Rebate = 0

                        ' In the capped paths, the percentage rebate uses a wider list of plan
                        ' codes than the search stages do.
                        If sex = "14" Or sex = "014" Or sex = "90" Or sex = "91" Or sex = "88" Or sex = "133" Or sex = "48" Then
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                Rebate = 3
                            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                                Rebate = 0
                                If Mid(ComboMode.Text, 1, 3) = "Mon" Then Rebate = -5
                            Else
                                Rebate = 1.5
                            End If
                        End If

                        RebateOnSa = 0
                        If SA >= 55000 Then
                            If SA >= 55000 And SA <= 100000 Then
                                RebateOnSa = 1
                            Else
                                RebateOnSa = 2
                            End If
                        Else
                            RebateOnSa = 0
                        End If

                        PremiumAfterTax = (TPrate - ((TPrate * Rebate) / 100) - RebateOnSa) * SA / 1000
                        PremiumAfterTax = Math.Round(PremiumAfterTax / NOPP)
                        txtSA.Text = SA
                        txtPrm.Text = PremiumAfterTax
                        Call CalMaturityAmount()
                        ' Flag2 makes the jump below skip the normal result output, so the capped
                        ' values written above stay in the boxes.
                        Flag2 = True
                    End If
                End If
                If Flag2 = True Then
                    GoTo LblCalSA075end
                End If
                NOPP = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    NOPP = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    NOPP = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    NOPP = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    NOPP = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    NOPP = 12
                End If

                Rebate = 0
                If sex = "75" Then
                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        Rebate = 3
                    ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                        Rebate = 0
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then Rebate = -5
                    Else
                        Rebate = 1.5
                    End If
                End If

                RebateOnSa = 0
                If SA >= 55000 Then
                    If SA >= 55000 And SA <= 100000 Then
                        RebateOnSa = 1
                    Else
                        RebateOnSa = 2
                    End If
                Else
                    RebateOnSa = 0
                End If

                If Mid(ComboMode.Text, 1, 1) = "S" Then RebateOnSa = 0

                PremiumAfterTax = (TPrate - ((TPrate * Rebate) / 100) - RebateOnSa) * SA / 1000
                PremiumAfterTax = Math.Round(PremiumAfterTax / NOPP)
            End While
LblCalSA075end:
            ' The normal result writes SA and premium, runs CalMaturityAmount, and shows the
            ' survival-benefit line.
            If Flag2 = False Then
                txtSA.Text = SA
                txtPrm.Text = PremiumAfterTax
                CalMaturityAmount()
                LblSubsPrm.Visible = True
                txtSubsPrm.Visible = True
                LblSubsPrm.ForeColor = Color.White

                LblSubsPrm.Text = "+ Survival Benefits"
                ' The survival benefit is 60% of the SA read back from txtSA, rounded. In the
                ' example, 435000 gives 261000.
                txtSubsPrm.Text = Math.Round((Val(txtSA.Text) * 0.6))
            End If
        End If

        ' This runs at most once, because Flag is cleared at the start of the body. It fixes SA at
        ' 1,000,000 and recomputes the premium for it.
        While Flag
            Flag = False
            SA = 1000000
            ' The message tells the user that the sum assured was reduced before the capped values
            ' replace the boxes.
            MsgBox("sum assured reduced to 10,00,000 - maximum allowed in this plan.", MsgBoxStyle.Information, m.strCompany)
            NOPP = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                NOPP = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                NOPP = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                NOPP = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                NOPP = 12
            End If
            Rebate = 0
            If sex = "14" Or sex = "014" Or sex = "90" Or sex = "91" Or sex = "88" Or sex = "133" Or sex = "48" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Rebate = 3
                ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                    Rebate = 0
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then Rebate = -5
                Else
                    Rebate = 1.5
                End If
            End If

            RebateOnSa = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    RebateOnSa = 1
                Else
                    RebateOnSa = 2
                End If
            Else
                RebateOnSa = 0
            End If

            PremiumAfterTax = (TPrate - ((TPrate * Rebate) / 100) - RebateOnSa) * SA / 1000
            PremiumAfterTax = Math.Round(PremiumAfterTax / NOPP)

            txtSA.Text = SA
            txtPrm.Text = PremiumAfterTax
            Call CalMaturityAmount()
        End While
        Flag2 = False

    End Sub


End Class
