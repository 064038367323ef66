' Finds the sum assured that gives the premium typed in txtPrm. It steps the sum assured upward
' and recomputes the modal premium at each step. The rate per thousand is fetched once into the
' class field TPrate. Four passes then narrow the search with steps of 1,000,000, 500,000, 100,000
' and 5,000, and each of the first three backs off one step before the next pass starts. Plan 91
' is capped at 750,000, and the result goes back into txtSA and txtPrm before CalMaturityAmount is
' called.
Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SQLite
Partial Public Class Mainpr
    Private Sub CalSAfromPrm821()
        'Targeting Prm or Lumpsum prm is input -> Calculate sa
        'Prmdue=(TPrate-(TPrate*loading))*sa/1000/paymentmode
        Dim match75 = False
        ' Set only when the plan 91 cap branch has already written txtSA, txtPrm and the maturity
        ' amount, so the normal write-back after the last pass is skipped.
        Dim ifprmonlysa = False
        Dim Plancode = txtPlanCode.Text
        ' The Text is converted to Integer implicitly, so a term or premium-paying term that is
        ' not a number throws here before any search is done.
        Dim PolTerm As Integer = ComboPolTerm.Text
        Dim ppt As Integer = ComboPPT.Text
        Dim Paymentmode = ComboMode.Text
        Dim NBD As Integer = 0
        Dim SA As Double = 0
        ' Val reads only the leading number, so an empty or non-numeric premium field gives a
        ' target of 0.
        Dim ExpPrm As Double = Val(txtPrm.Text)
        Dim PrmDue As Double = 0
        ' Only plan 821 starts from 95,000 and reads NBD, so its search values are 95,000 plus
        ' multiples of 5,000. Other plans start at 0 with NBD 0.
        If (Plancode = "821") Then
            SA = 95000
            ' Math.Round rounds halves to even, so an NBD of 2.5 becomes 2.
            NBD = Math.Round(Val(txtNBD.Text))
        End If
        ' TPrate is not declared here, so the rate fetched for these four inputs stays in the
        ' class field after this method returns.
        TPrate = TPrates.TPRateTables.TPratesNew(Plancode, PolTerm, ppt, NBD)

        ' In the coarse pass, if the target is 0 or less the body never runs, and the back-off
        ' below then takes SA under its starting value.
        While PrmDue < ExpPrm
            SA = SA + 1000000
            Dim prmpaymode As Integer = 0
            ' Divisor for the instalment: yearly and single pay once, half-yearly twice, quarterly
            ' 4 times and monthly 12 times a year.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                prmpaymode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                prmpaymode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                prmpaymode = 12
            End If

            Dim paymntmodeloading As Double = 0
            ' The modal loading is a percentage off the rate and applies only to plan 821: 2 for
            ' yearly, 1 for half-yearly, -5 for monthly (which raises the rate by 5 percent), and
            ' 0 otherwise.
            If (Plancode = "821") Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    paymntmodeloading = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    paymntmodeloading = 1
                Else : paymntmodeloading = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                End If
            End If
            Dim dirdiscount As Double = 0
            If Mid(ComboMode.Text, 1, 6) = "Single" Then
                dirdiscount = 0
            ElseIf SA >= 200000 Then
                ' The rebate per thousand is 2 from 200,000 to 495,000 and 3 above 495,000. There
                ' is none for Single mode or below 200,000.
                dirdiscount = If(SA >= 200000 And SA <= 495000, 2, 3)
            Else : dirdiscount = 0
            End If

            ' Example for plan 821, yearly, TPrate 50, SA 1,095,000: 50 - 1 - 3 = 46, and 46 *
            ' 1,095,000 / 1000 = 50,370, divided by 1. Half-yearly gives (50 - 0.5 - 3) * 1095 =
            ' 50,917.5, divided by 2 is 25,458.75.
            PrmDue = ((TPrate - ((TPrate * paymntmodeloading) / 100) - dirdiscount) * SA) / 1000
            ' The premium is rounded to whole units before it is compared with the target, so the
            ' 25,458.75 instalment above becomes 25,459.
            PrmDue = Math.Round(PrmDue / prmpaymode)
        End While
        ' SA is now the first million step that reached the target. Taking one step back returns
        ' to the last value below it, where the finer pass starts.
        SA = SA - 1000000
        PrmDue = 0
        ' A Do loop always takes at least one step, which is needed because the value left by the
        ' back-off is already known to be below the target.
        Do
            SA = SA + 500000
            Dim prmpaymode As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                prmpaymode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                prmpaymode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                prmpaymode = 12
            End If

            Dim paymntmodeloading As Double = 0
            If (Plancode = "821") Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    paymntmodeloading = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    paymntmodeloading = 1
                Else : paymntmodeloading = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                End If
            End If
            Dim dirdiscount As Double = 0
            If Mid(ComboMode.Text, 1, 6) = "Single" Then
                dirdiscount = 0
            ElseIf SA >= 200000 Then
                dirdiscount = If(SA >= 200000 And SA <= 495000, 2, 3)
            Else : dirdiscount = 0
            End If

            PrmDue = ((TPrate - ((TPrate * paymntmodeloading) / 100) - dirdiscount) * SA) / 1000
            PrmDue = Math.Round(PrmDue / prmpaymode)
        Loop While (PrmDue < ExpPrm)
        ' Steps back to the last 500,000 step below the target, so the 100,000 pass searches only
        ' the gap that remains.
        SA = SA - 500000
        PrmDue = 0
        Do
            SA = SA + 100000
            Dim prmpaymode As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                prmpaymode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                prmpaymode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                prmpaymode = 12
            End If

            Dim paymntmodeloading As Double = 0
            If (Plancode = "821") Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    paymntmodeloading = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    paymntmodeloading = 1
                Else : paymntmodeloading = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                End If
            End If
            Dim dirdiscount As Double = 0
            If Mid(ComboMode.Text, 1, 6) = "Single" Then
                dirdiscount = 0
            ElseIf SA >= 200000 Then
                dirdiscount = If(SA >= 200000 And SA <= 495000, 2, 3)
            Else : dirdiscount = 0
            End If

            PrmDue = ((TPrate - ((TPrate * paymntmodeloading) / 100) - dirdiscount) * SA) / 1000
            PrmDue = Math.Round(PrmDue / prmpaymode)
        Loop While (PrmDue < ExpPrm)
        ' After this back-off, SA is within 100,000 below the point where the premium reaches the
        ' target.
        SA = SA - 100000
        PrmDue = 0
        'check limit
        If (Plancode = "91") Then
            ' Only plan 91 checks the cap. If the 100,000 pass already went past 750,000, the fine
            ' pass is skipped and the fixed 750,000 quote below is used.
            match75 = If(SA > 750000, True, False)
        End If
        'below match75 stop filter sa less then 7.5 lacs if yes then stop check at fast
        If Not match75 Then 'will cal for any SA
            ' The fine pass has no back-off, so SA ends at the first 5,000 step whose rounded
            ' premium meets or exceeds the target.
            While PrmDue < ExpPrm
                SA = SA + 5000
                If (Plancode = "91") Then
                    ' When a plan 91 step passes 750,000, SA is clamped to 750,000. Its premium is
                    ' then priced with the group loading of 3 for yearly, 1.5 for half-yearly and
                    ' -5 for monthly, instead of the plan 821 loading.
                    If SA > 750000 Then
                        SA = 750000
                        Dim prmpaymode91 As Integer = 0
                        If Mid(ComboMode.Text, 1, 1) = "Y" Then
                            prmpaymode91 = 1
                        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                            prmpaymode91 = 1
                        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                            prmpaymode91 = 2
                        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                            prmpaymode91 = 4
                        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                            prmpaymode91 = 12
                        End If
                        Dim paymntmodeloading91 As Double = 0
                        ' Inside this branch Plancode is already 91, so this test always succeeds.
                        If (Plancode = "14" Or Plancode = "014" Or Plancode = "90" Or Plancode = "91" Or Plancode = "88" Or Plancode = "133" Or Plancode = "48") Then
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                paymntmodeloading91 = 3
                            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                paymntmodeloading91 = 1.5
                            Else : paymntmodeloading91 = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                            End If
                        End If
                        Dim dirdiscount91 As Double = 0
                        If Mid(ComboMode.Text, 1, 6) = "Single" Then
                            dirdiscount91 = 0
                        ElseIf SA >= 200000 Then
                            dirdiscount91 = If(SA >= 200000 And SA <= 495000, 2, 3)
                        Else : dirdiscount91 = 0
                        End If

                        PrmDue = ((TPrate - ((TPrate * paymntmodeloading91) / 100) - dirdiscount91) * SA) / 1000
                        PrmDue = Math.Round(PrmDue / prmpaymode91)
                        ' The capped result is written at once and CalMaturityAmount runs only
                        ' after both fields hold it. The flag then ends the pass and stops the
                        ' write-back below.
                        txtSA.Text = SA
                        txtPrm.Text = PrmDue
                        Call CalMaturityAmount()
                        ifprmonlysa = True
                    End If
                End If
                If ifprmonlysa Then Exit While

                ' On this path plan 91 gets no loading, because the loading block below checks
                ' only for plan 821.
                Dim prmpaymode As Integer = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    prmpaymode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    prmpaymode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    prmpaymode = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    prmpaymode = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    prmpaymode = 12
                End If

                Dim paymntmodeloading As Double = 0
                If (Plancode = "821") Then
                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        paymntmodeloading = 2
                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                        paymntmodeloading = 1
                    Else : paymntmodeloading = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                    End If
                End If

                Dim dirdiscount As Double = 0
                If Mid(ComboMode.Text, 1, 6) = "Single" Then
                    dirdiscount = 0
                ElseIf SA >= 200000 Then
                    dirdiscount = If(SA >= 200000 And SA <= 495000, 2, 3)
                Else : dirdiscount = 0
                End If

                PrmDue = ((TPrate - ((TPrate * paymntmodeloading) / 100) - dirdiscount) * SA) / 1000
                PrmDue = Math.Round(PrmDue / prmpaymode)
            End While

            ' Writes the SA found by the fine pass, which is not rounded back down, with its
            ' premium. The maturity amount is calculated only after both fields are set.
            If Not ifprmonlysa Then
                txtSA.Text = SA
                txtPrm.Text = PrmDue
                Call CalMaturityAmount()
                LblSubsPrm.Visible = True
                txtSubsPrm.Visible = True
                LblSubsPrm.ForeColor = Color.White
                LblSubsPrm.Text = "+ Survival Benefits"
                ' The survival benefit shown is 60 percent of the sum assured in txtSA, so 500,000
                ' shows 300,000.
                txtSubsPrm.Text = Math.Round(Val(txtSA.Text) * 0.6)
            End If
        End If

        ' Runs at most once, because the flag is cleared on entry. It is reached only when plan 91
        ' exceeded 750,000 before the fine pass.
        While match75
            match75 = False
            ' The premium is priced at the fixed 750,000 with the group loading. Yearly with
            ' TPrate 50 gives (50 - 1.5 - 3) * 750 = 34,125.
            SA = 750000
            Dim prmpaymode As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                prmpaymode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                prmpaymode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                prmpaymode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                prmpaymode = 12
            End If
            Dim paymntmodeloading As Double = 0
            If (Plancode = "14" Or Plancode = "014" Or Plancode = "90" Or Plancode = "91" Or Plancode = "88" Or Plancode = "133" Or Plancode = "48") Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    paymntmodeloading = 3
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    paymntmodeloading = 1.5
                Else : paymntmodeloading = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                End If
            End If
            Dim dirdiscount As Double = 0
            If Mid(ComboMode.Text, 1, 6) = "Single" Then
                dirdiscount = 0
            ElseIf SA >= 200000 Then
                dirdiscount = If(SA >= 200000 And SA <= 495000, 2, 3)
            Else : dirdiscount = 0
            End If

            PrmDue = ((TPrate - ((TPrate * paymntmodeloading) / 100) - dirdiscount) * SA) / 1000
            PrmDue = Math.Round(PrmDue / prmpaymode)
            txtSA.Text = SA
            txtPrm.Text = PrmDue
            Call CalMaturityAmount()
        End While
        ifprmonlysa = False
    End Sub
End Class
