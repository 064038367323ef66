' Finds the sum assured that matches a premium typed by the user. It raises the sum assured in
' passes of 1,000,000, 500,000, 100,000 and finally 5,000, stopping each pass when the computed
' premium first reaches the target and backing off one step after each coarse pass. Every
' candidate premium uses one rate looked up from TPrates.TPRateTables, adjusted by a mode loading
' for some plans and a size discount, then divided by a mode divisor. The result is written to
' txtSA and txtPrm before CalMaturityAmount runs. Plan 91 is held at 1,000,000 by clamping or by a
' warning and recomputation.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All search state is local except TPrate, which is assigned here and read by every premium
    ''' formula below; the same premium block is repeated at each pass with only the starting sum
    ''' assured differing.
    ''' </summary>
    Private Sub CalSAfromPrm820()
        Dim WarnReduceAmt, FoundPrm As Boolean
        WarnReduceAmt = False
        FoundPrm = False
        Dim Product As String
        Dim PolTerm, SinglePrmAge, LifeTobacco As Integer
        Dim SA, RequiredPrm As Double
        Dim PrateMode As String
        Product = Me.txtPlanCode.Text
        ' These assign combo box text straight to Integer variables, so non-numeric text in the
        ' term or age box raises a conversion error before any search starts.
        PolTerm = Me.ComboPolTerm.Text
        SinglePrmAge = Me.ComboPPT.Text
        PrateMode = Me.ComboMode.Text
        LifeTobacco = 0
        SA = 0
        ' Val reads the leading number of the text and gives 0 when there is none. With a target
        ' of 0 or less, every pass nets out to its starting sum assured and a premium of 0 is
        ' written back.
        RequiredPrm = Val(txtPrm.Text)

        Dim NewPrm As Double = 0
        Dim PrmFactor As Integer
        Dim PrmDiscount, PlusPrmFactor As Double
        ' Plan 820 starts the search from 95,000 instead of 0, so its candidates are 95,000 plus
        ' whole steps. For example 95,000 + 400,000 = 495,000 still falls in the 2-point discount
        ' band.
        If Product = "820" Then
            SA = 95000
            LifeTobacco = CInt(Math.Round(Val(txtNBD.Text)))
        End If
        ' The rate is fetched once; later passes change only the sum assured, loading and
        ' discount, not the rate.
        TPrate = TPrates.TPRateTables.TPratesNew(Product, PolTerm, SinglePrmAge, LifeTobacco)
        ' NewPrm is still 0 here, so any positive target enters the 1,000,000 pass at least once.
        GoTo CheckEnter
EnterLoop:  SA = SA + 1000000
        PrmFactor = 0
        ' The divisor comes from the first letter of the mode: Y or S gives 1, H gives 2, Q gives
        ' 4, M gives 12. Every mode text is expected to start with one of these letters.
        If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
            PrmFactor = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "S" Then
            PrmFactor = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
            PrmFactor = 2
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
            PrmFactor = 4
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
            PrmFactor = 12
        End If
        PlusPrmFactor = 0
        ' Only plan 75 gets a mode loading in this pass: +2% yearly, +1% half-yearly, -5% for
        ' modes starting "Mon". A negative loading raises the rate, e.g. rate 50 becomes 52.5.
        If Product = "75" Then
            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                PlusPrmFactor = 2
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                PlusPrmFactor = 1
            Else
                If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                    PlusPrmFactor = -5
                Else
                    PlusPrmFactor = 0
                End If
            End If
        End If
        PrmDiscount = 0
        ' Single-premium modes never get a discount. Otherwise the rate drops by 2 from 200,000 to
        ' 495,000 and by 3 above 495,000.
        If Mid(Me.ComboMode.Text, 1, 6) = "Single" Then
            PrmDiscount = 0
        Else
            If SA >= 200000 Then
                If SA >= 200000 And SA <= 495000 Then
                    PrmDiscount = 2
                Else
                    PrmDiscount = 3
                End If
            Else
                PrmDiscount = 0
            End If
        End If

        ' Premium is the adjusted rate per 1,000 of sum assured. With rate 50, yearly, no loading
        ' and sum assured 300,000: (50 - 2) * 300 = 14,400.
        NewPrm = ((TPrate - (TPrate * PlusPrmFactor / 100) - PrmDiscount) * SA) / 1000
        ' Math.Round rounds halves to even here, e.g. 5,250 / 12 = 437.5 becomes 438.
        NewPrm = Math.Round(NewPrm / PrmFactor)

CheckEnter: If NewPrm < RequiredPrm Then
            GoTo EnterLoop
        End If
        ' Stepping back one million leaves the last sum assured that stayed below the target. The
        ' check skips this when the loop never ran, which only happens for a target of 0 or less.
        If NewPrm > 0 Then SA = SA - 1000000
        NewPrm = 0

' This pass always runs once, even if the target is already met, so the unconditional step back
' after it is needed to cancel the extra 500,000.
EndLoop:    SA = SA + 500000
        PrmFactor = 0
        If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
            PrmFactor = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "S" Then
            PrmFactor = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
            PrmFactor = 2
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
            PrmFactor = 4
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
            PrmFactor = 12
        End If
        PlusPrmFactor = 0
        If Product = "75" Then
            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                PlusPrmFactor = 2
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                PlusPrmFactor = 1
            Else
                If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                    PlusPrmFactor = -5
                Else
                    PlusPrmFactor = 0
                End If
            End If
        End If
        PrmDiscount = 0
        If Mid(Me.ComboMode.Text, 1, 6) = "Single" Then
            PrmDiscount = 0
        Else
            If SA >= 200000 Then
                If SA >= 200000 And SA <= 495000 Then
                    PrmDiscount = 2
                Else
                    PrmDiscount = 3
                End If
            Else
                PrmDiscount = 0
            End If
        End If

        NewPrm = ((TPrate - (TPrate * PlusPrmFactor / 100) - PrmDiscount) * SA) / 1000
        NewPrm = Math.Round(NewPrm / PrmFactor)
        If NewPrm < RequiredPrm Then
            GoTo EndLoop
        End If

        ' Undoes the last 500,000 step, leaving the finer passes to start from the highest sum
        ' assured still below the target.
        SA = SA - 500000
        NewPrm = 0

' Example with rate 50, yearly, target 20,000: this pass tries 100,000 to 500,000, stops at
' 500,000 (premium 23,500) and steps back to 400,000.
EndLoop1:   SA = SA + 100000
        PrmFactor = 0
        If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
            PrmFactor = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "S" Then
            PrmFactor = 1
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
            PrmFactor = 2
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
            PrmFactor = 4
        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
            PrmFactor = 12
        End If
        PlusPrmFactor = 0
        If Product = "75" Then
            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                PlusPrmFactor = 2
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                PlusPrmFactor = 1
            Else
                If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then
                    PlusPrmFactor = -5
                Else
                    PlusPrmFactor = 0
                End If
            End If
        End If
        PrmDiscount = 0
        If Mid(Me.ComboMode.Text, 1, 6) = "Single" Then
            PrmDiscount = 0
        Else
            If SA >= 200000 Then
                If SA >= 200000 And SA <= 495000 Then
                    PrmDiscount = 2
                Else
                    PrmDiscount = 3
                End If
            Else
                PrmDiscount = 0
            End If
        End If

        NewPrm = ((TPrate - (TPrate * PlusPrmFactor / 100) - PrmDiscount) * SA) / 1000
        NewPrm = Math.Round(NewPrm / PrmFactor)
        If NewPrm < RequiredPrm Then
            GoTo EndLoop1
        End If

        SA = SA - 100000

        NewPrm = 0
        ' For plan 91 a sum assured above 1,000,000 after the 100,000 pass skips the 5,000 pass
        ' and goes to the capped recomputation below.
        If Product = "91" Then
            WarnReduceAmt = SA > 1000000
        End If
        ' Jumps to the target check rather than the step, so the 5,000 pass begins from the sum
        ' assured the earlier passes left, with NewPrm reset to 0.
        If WarnReduceAmt = False Then
            GoTo CheckPrm
' Continuing the example: from 400,000 the steps reach 420,000, where (50 - 2) * 420 = 20,160
' first meets the 20,000 target. The shown premium is this computed value, not the typed one.
EndLoop3:       SA = SA + 5000
            If Product = "91" Then

                ' Crossing 1,000,000 on plan 91 clamps the sum assured and writes the result at
                ' once. FoundPrm then makes the code below skip both the normal premium step and
                ' the second write at fxt1.
                If SA > 1000000 Then
                    SA = 1000000
                    PrmFactor = 0
                    If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                        PrmFactor = 1
                    ElseIf Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                        PrmFactor = 1
                    ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                        PrmFactor = 2
                    ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                        PrmFactor = 4
                    ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                        PrmFactor = 12
                    End If
                    PlusPrmFactor = 0
                    ' Inside the plan 91 cap, the mode loading applies to a wider list of plans.
                    ' That list includes 91, whereas the general pass below loads only plan 75.
                    If Product = "14" Or Product = "014" Or Product = "90" Or Product = "91" Or Product = "88" Or Product = "133" Or Product = "48" Then
                        If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                            PlusPrmFactor = 2
                        ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                            PlusPrmFactor = 1
                        Else
                            If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then

                                PlusPrmFactor = -5
                            Else
                                PlusPrmFactor = 0
                            End If
                        End If
                    End If
                    PrmDiscount = 0
                    If Mid(Me.ComboMode.Text, 1, 6) = "Single" Then
                        PrmDiscount = 0
                    Else
                        If SA >= 200000 Then
                            If SA >= 200000 And SA <= 495000 Then
                                PrmDiscount = 2
                            Else
                                PrmDiscount = 3
                            End If
                        Else
                            PrmDiscount = 0
                        End If
                    End If

                    NewPrm = ((TPrate - (TPrate * PlusPrmFactor / 100) - PrmDiscount) * SA) / 1000
                    NewPrm = Math.Round(NewPrm / PrmFactor)
                    Me.txtSA.Text = SA
                    Me.txtPrm.Text = NewPrm
                    CalMaturityAmount()
                    FoundPrm = True
                End If
            End If

            ' Leaves the 5,000 loop once the capped result has been written.
            If FoundPrm = True Then
                GoTo fxt1
            End If

            PrmFactor = 0
            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                PrmFactor = 1
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                PrmFactor = 1
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                PrmFactor = 2
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                PrmFactor = 4
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                PrmFactor = 12
            End If
            PlusPrmFactor = 0
            If Product = "75" Then
                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                    PlusPrmFactor = 2
                ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                    PlusPrmFactor = 1
                Else
                    If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then

                        PlusPrmFactor = -5
                    Else
                        PlusPrmFactor = 0
                    End If
                End If
            End If
            PrmDiscount = 0
            If Mid(Me.ComboMode.Text, 1, 6) = "Single" Then
                PrmDiscount = 0
            Else
                If SA >= 200000 Then
                    If SA >= 200000 And SA <= 495000 Then
                        PrmDiscount = 2
                    Else
                        PrmDiscount = 3
                    End If
                Else
                    PrmDiscount = 0
                End If
            End If

            NewPrm = ((TPrate - (TPrate * PlusPrmFactor / 100) - PrmDiscount) * SA) / 1000
            NewPrm = Math.Round(NewPrm / PrmFactor)
' Loop test for the 5,000 pass: keep stepping while the premium is under the target.
CheckPrm:       If NewPrm < RequiredPrm Then
                GoTo EndLoop3
            End If

' Only the uncapped result is written here. The survival benefit line is shown only on this path,
' not after a plan 91 cap.
fxt1:           If FoundPrm = False Then
                Me.txtSA.Text = SA
                Me.txtPrm.Text = NewPrm
                CalMaturityAmount()
                Me.LblSubsPrm.Visible = True
                Me.txtSubsPrm.Visible = True
                Me.LblSubsPrm.ForeColor = Color.White
                Me.LblSubsPrm.Text = "+ Survival Benefits"

                ' The benefit is 60% of the sum assured read back from txtSA, e.g. 420,000 gives
                ' 252,000.
                Me.txtSubsPrm.Text = Math.Round(Val(Me.txtSA.Text) * 0.6)
            End If
        End If

' Reached after the 5,000 pass, or directly when plan 91 exceeded 1,000,000 after the 100,000
' pass. The flag is cleared first so the jump back at the end of this block falls through.
EndLoop2:   If WarnReduceAmt = True Then
            WarnReduceAmt = False
            SA = 1000000
            ' The sum assured is fixed at 1,000,000 and the premium is recomputed for it. The
            ' message is shown before the new values are written to the form.
            MsgBox("sum assured reduced to 10,00,000 - maximum allowed in this plan.", MsgBoxStyle.Information, m.strCompany)

            PrmFactor = 0
            If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                PrmFactor = 1
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "S" Then
                PrmFactor = 1
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                PrmFactor = 2
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "Q" Then
                PrmFactor = 4
            ElseIf Mid(Me.ComboMode.Text, 1, 1) = "M" Then
                PrmFactor = 12
            End If
            PlusPrmFactor = 0
            If Product = "14" Or Product = "014" Or Product = "90" Or Product = "91" Or Product = "88" Or Product = "133" Or Product = "48" Then
                If Mid(Me.ComboMode.Text, 1, 1) = "Y" Then
                    PlusPrmFactor = 2
                ElseIf Mid(Me.ComboMode.Text, 1, 1) = "H" Then
                    PlusPrmFactor = 1
                Else
                    If Mid(Me.ComboMode.Text, 1, 3) = "Mon" Then

                        PlusPrmFactor = -5
                    Else
                        PlusPrmFactor = 0
                    End If
                End If
            End If
            PrmDiscount = 0
            If Mid(Me.ComboMode.Text, 1, 6) = "Single" Then
                PrmDiscount = 0
            Else
                If SA >= 200000 Then
                    If SA >= 200000 And SA <= 495000 Then
                        PrmDiscount = 2
                    Else
                        PrmDiscount = 3
                    End If
                Else
                    PrmDiscount = 0
                End If
            End If

            NewPrm = ((TPrate - (TPrate * PlusPrmFactor / 100) - PrmDiscount) * SA) / 1000
            NewPrm = Math.Round(NewPrm / PrmFactor)
            Me.txtSA.Text = SA
            Me.txtPrm.Text = NewPrm
            CalMaturityAmount()
            ' Returns to EndLoop2 once. WarnReduceAmt is now False, so the block is skipped and
            ' the method ends.
            GoTo EndLoop2

        End If
        FoundPrm = False

    End Sub
End Class
