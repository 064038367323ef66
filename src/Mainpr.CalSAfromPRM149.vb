' Finds the sum assured that a premium typed on the form will buy, by pricing larger and larger
' candidate sums until the priced premium reaches the typed amount. A rate is read once from the
' TPrates table, keyed on plan, term, premium-paying term and age, and kept in the form's TPrate
' field. Four search loops then use steps of 1,000,000, 500,000, 100,000 and 5,000, and each loop
' restarts one step below where the one before it stopped. The final sum and its priced premium
' are written back to the form before CalMaturityAmount runs, so that call sees the new values.
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

#Region "Variable"
#End Region

    ''' <summary>
    ''' Reads its inputs from the form controls. ComboPolTerm and ComboPPT are assigned to Integer
    ''' variables, so they must hold whole numbers. The first letter of ComboMode chooses the
    ''' installment divisor and the rate adjustments.
    ''' </summary>
    Private Sub CalSAfromPRM149()
        Dim pcode As String = txtPlanCode.Text
        Dim term As Integer = ComboPolTerm.Text
        Dim ppt As Integer = ComboPPT.Text
        Dim smode As String = ComboMode.Text
        Dim nbd As Integer = 0
        Dim SAnos As Double = 0
        ' Val gives 0 for text that is not numeric. This is the target premium that every loop
        ' condition is compared against.
        Dim ridPrm As Double = Val(txtPrm.Text)
        Dim ridAdd As Double = 0
        Dim iModalFactor As Integer = 0
        Dim iModalOrig As Integer = 0
        Dim ModRate As Double = 0

        Dim Modalcomp As Object = 0
        Dim sausetup As Double = 0
        Dim adderid As Double = 0

        Dim prevSA As Double

        ' Only plan 149 gets a starting sum of 95000 and an age from txtNBD. Other plans start at
        ' 0 and query age 0. All four steps are multiples of 5000, so a plan 149 result is always
        ' 95000 plus a multiple of 5000, such as 100000 or 595000.
        If pcode = "149" Then
            SAnos = 95000
            nbd = Val(txtNBD.Text)
        End If

        'Get TP rate
        Dim sqlstr As String = "select rate from TPrates where planno=" & Val(pcode) & "and term =" & term & " and premterm =" & ppt & " and age=" & nbd
        Dim Mainconn As New OleDb.OleDbConnection(m.strConnXLDB)
        If Mainconn.State = ConnectionState.Open Then Mainconn.Close()
        Mainconn.Open()
        Dim mainCmd As OleDbCommand = New OleDbCommand(sqlstr, Mainconn)
        Dim reader As OleDbDataReader
        reader = mainCmd.ExecuteReader
        ' Read is called only once, so at most the first matching row is used.
        reader.Read()
        ' When no row matches, TPrate stays 0 and every candidate is priced from a zero rate.
        TPrate = 0
        If reader.HasRows Then
            TPrate = reader("rate")
        End If
        Mainconn.Close()
        Mainconn.Dispose()
        Mainconn = Nothing
        mainCmd.Dispose()
        mainCmd = Nothing

        ' First pass. The loop stops at the first sum whose premium is at least ridPrm. That makes
        ' the sum one step lower the largest sum on this grid that prices below the target.
        ' Because ridAdd starts at 0, the body runs at least once whenever ridPrm is positive.
        Do While ridPrm > ridAdd
            SAnos = SAnos + 1000000
            ' Number of installments per year, reset on every pass: Y and S give 1, H gives 2, Q
            ' gives 4 and M gives 12. A mode starting with any other letter leaves the divisor at
            ' 0.
            iModalFactor = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                iModalFactor = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    iModalFactor = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        iModalFactor = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            iModalFactor = 4
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "M" Then
                                iModalFactor = 12
                            End If
                        End If
                    End If
                End If
            End If

            ' Percentage taken off the rate, for plan 149 only. Y takes 3%, H takes 1.5%, a mode
            ' starting with "Mon" gives -5 and so raises the rate by 5%, and any other mode takes
            ' nothing. For example, TPrate 50 on Y becomes 50 - 1.5 = 48.5.
            Dim baseAdd As Double = 0
            If pcode = "149" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    baseAdd = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        baseAdd = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                    Else
                        baseAdd = 1.5
                    End If
                End If
            End If

            ' Per-thousand rebate set by the size of the sum. S mode gets none. Below 300000 it is
            ' 0, from 300000 to 499999 it is 1, from 500000 to 999999 it is 1.5, and from
            ' 1,000,000 up it is 1.75.
            Dim ModalFactor As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                ModalFactor = 0
            Else
                If SAnos < 300000 Then
                    ModalFactor = 0
                Else
                    If SAnos >= 300000 And SAnos < 500000 Then
                        ModalFactor = 1
                    Else
                        ModalFactor = If(SAnos >= 500000 And SAnos < 1000000, 1.5, 1.75)
                    End If
                End If
            End If

            ' Up to 500000, the whole sum is priced at one per-thousand rate, split into
            ' installments and rounded. For example, a rate of 48.5 on Y with a sum of 400000
            ' gives (48.5 - 1) * 400 = 19000.
            If SAnos <= 500000 Then
                ridAdd = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * SAnos / 1000
                ridAdd = Math.Round(ridAdd / iModalFactor)
            Else
                ' Extra per-thousand reduction by term, applied only to the part of the sum above
                ' 500000. Terms under 10 get 2.25, 10 to 14 get 1.5, 15 to 19 get 1.25 and 20 to
                ' 24 get 1.15. The last branch is reached only for terms of 25 and over, which get
                ' 1.
                Dim adj As Double = 0
                If Val(ComboPolTerm.Text) < 10 Then
                    adj = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    adj = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    adj = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    adj = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    adj = 1
                End If

                ' The first 500000 and the remainder are priced separately, and their sum is
                ' rounded once. For example, TPrate 50 on Y with term 12 and a sum of 600000 gives
                ' (48.5 - 1.5) * 500 = 23500, plus (48.5 - 1.5 - 1.5) * 100 = 4550, for a total of
                ' 28050.
                Modalcomp = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * 500000 / 1000
                Modalcomp = Modalcomp / iModalFactor
                sausetup = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor - adj) * (SAnos - 500000) / 1000
                sausetup = sausetup / iModalFactor
                ridAdd = Math.Round(Modalcomp + sausetup)
            End If

        Loop

        ' Steps back below the first sum that reached the target, so the finer pass starts from
        ' the last sum that priced below it.
        SAnos = SAnos - 1000000
        ' Clears the last priced premium so that the next loop condition is true again.
        ridAdd = 0
        ' Second pass with a step of 500000. Its pricing block repeats the first loop's, so any
        ' change to the formula has to be made in all four loops.
        Do While ridPrm > ridAdd
            SAnos = SAnos + 500000
            iModalFactor = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                iModalFactor = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    iModalFactor = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        iModalFactor = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            iModalFactor = 4
                        Else
                            If Mid(Mid(ComboMode.Text, 1, 1), 1, 1) = "M" Then
                                iModalFactor = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim baseAdd As Double = 0
            If pcode = "149" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    baseAdd = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        baseAdd = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                    Else
                        baseAdd = 1.5
                    End If
                End If
            End If

            Dim ModalFactor As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                ModalFactor = 0
            Else
                If SAnos < 300000 Then
                    ModalFactor = 0
                Else
                    If SAnos >= 300000 And SAnos < 500000 Then
                        ModalFactor = 1
                    Else
                        ModalFactor = If(SAnos >= 500000 And SAnos < 1000000, 1.5, 1.75)
                    End If
                End If
            End If

            If SAnos <= 500000 Then
                ridAdd = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * SAnos / 1000
                ridAdd = Math.Round(ridAdd / iModalFactor)
            Else
                Dim adj As Double = 0
                If Val(ComboPolTerm.Text) < 10 Then
                    adj = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    adj = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    adj = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    adj = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    adj = 1
                End If

                Modalcomp = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * 500000 / 1000
                Modalcomp = Modalcomp / iModalFactor
                sausetup = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor - adj) * (SAnos - 500000) / 1000
                sausetup = sausetup / iModalFactor
                ridAdd = Math.Round(Modalcomp + sausetup)
            End If

        Loop


        ' Steps back to the last 500000-grid sum that priced below the target.
        SAnos = SAnos - 500000

        ridAdd = 0
        ' Third pass with a step of 100000, using the same pricing.
        Do While ridPrm > ridAdd
            SAnos = SAnos + 100000
            iModalFactor = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                iModalFactor = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    iModalFactor = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        iModalFactor = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            iModalFactor = 4
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "M" Then
                                iModalFactor = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim baseAdd As Double = 0
            If pcode = "149" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    baseAdd = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        baseAdd = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                    Else
                        baseAdd = 1.5
                    End If
                End If
            End If

            Dim ModalFactor As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                ModalFactor = 0
            Else
                If SAnos < 300000 Then
                    ModalFactor = 0
                Else
                    If SAnos >= 300000 And SAnos < 500000 Then
                        ModalFactor = 1
                    Else
                        ModalFactor = If(SAnos >= 500000 And SAnos < 1000000, 1.5, 1.75)
                    End If
                End If
            End If
            If SAnos <= 500000 Then
                ridAdd = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * SAnos / 1000
                ridAdd = Math.Round(ridAdd / iModalFactor)
            Else
                Dim adj2 As Double = 0
                If Val(ComboPolTerm.Text) < 10 Then
                    adj2 = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    adj2 = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    adj2 = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    adj2 = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    adj2 = 1
                End If

                Modalcomp = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * 500000 / 1000
                Modalcomp = Modalcomp / iModalFactor
                sausetup = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor - adj2) * (SAnos - 500000) / 1000
                sausetup = sausetup / iModalFactor
                ridAdd = Math.Round(Modalcomp + sausetup)
            End If

        Loop

        ' Steps back to the last 100000-grid sum that priced below the target.
        SAnos = SAnos - 100000

        ridAdd = 0
        ' Finest pass with a step of 5000. It ends on the first sum whose premium is at least
        ' ridPrm, so the chosen sum's premium is never below the target.
        Do While ridPrm > ridAdd
            SAnos = SAnos + 5000
            iModalFactor = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                iModalFactor = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    iModalFactor = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        iModalFactor = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            iModalFactor = 4
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "M" Then
                                iModalFactor = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim baseAdd As Double = 0
            If pcode = "149" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    baseAdd = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        baseAdd = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
                    Else
                        baseAdd = 1.5
                    End If
                End If
            End If

            Dim ModalFactor As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                ModalFactor = 0
            Else
                If SAnos < 300000 Then
                    ModalFactor = 0
                Else
                    If SAnos >= 300000 And SAnos < 500000 Then
                        ModalFactor = 1
                    Else
                        ModalFactor = If(SAnos >= 500000 And SAnos < 1000000, 1.5, 1.75)
                    End If
                End If
            End If
            If SAnos <= 500000 Then
                ridAdd = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * SAnos / 1000
                ridAdd = Math.Round(ridAdd / iModalFactor)
            Else
                Dim adj3 As Double = 0
                If Val(ComboPolTerm.Text) < 10 Then
                    adj3 = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    adj3 = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    adj3 = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    adj3 = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    adj3 = 1
                End If

                Modalcomp = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor) * 500000 / 1000
                Modalcomp = Modalcomp / iModalFactor
                sausetup = (TPrate - ((TPrate * baseAdd) / 100) - ModalFactor - adj3) * (SAnos - 500000) / 1000
                sausetup = sausetup / iModalFactor
                ridAdd = Math.Round(Modalcomp + sausetup)
            End If

        Loop

        ' If ridPrm is zero or less, no loop body runs. In that case ridAdd stays 0, and for plan
        ' 149 the three step-backs leave 95000 - 1,600,000 = -1,505,000 here.
        txtSA.Text = SAnos
        ' Replaces the typed premium with the priced premium for the chosen sum, which can be
        ' higher than what was entered.
        txtPrm.Text = ridAdd
        ' Called only after txtSA and txtPrm hold the new values.
        Call CalMaturityAmount()
    End Sub
End Class
