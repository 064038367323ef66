' Back-solves a sum assured from a premium typed into txtPrm, for plans 178 and 179. Each method
' first looks up one tabular rate for the plan, term, premium-paying term and age, and stores it
' in the form-level TPrate. It then raises a trial sum assured in four passes of shrinking step
' (1,000,000, then 500,000, then 100,000, then 5,000). On every step it rebuilds the modal premium
' from the rate, a mode discount and a size rebate. After each of the first three passes it takes
' back one step, so the next, finer pass resumes just below where the target was passed. The final
' values go back into txtSA and txtPrm before a maturity routine is called.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp

Imports System.Drawing

Imports System.Net.Mail
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.OleDb
Imports System.Data
Imports Microsoft.Win32
Imports System.Math


Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the staged search for plan 178. Term and Premterm are converted implicitly from the
    ''' combo text, so non-numeric text throws before any lookup. Starting from 0, every trial sum
    ''' assured is a multiple of 5,000. The result is the first value at which the rounded modal
    ''' premium reaches the entered premium, so the premium shown afterwards can be above the one
    ''' typed.
    ''' </summary>
    Private Sub CalSAfromPrm178()
        Dim PlanNo As String = txtPlanCode.Text
        Dim Term As Integer = (ComboPolTerm.Text)
        Dim Premterm As Integer = (ComboPPT.Text)
        Dim Mode As String = ComboMode.Text
        Dim Age As Integer = 0
        Dim SmallSA As Double = 0
        ' This is the target premium. Val reads the leading digits and gives 0 for empty or
        ' non-numeric text.
        Dim bpremium As Double = Val(txtPrm.Text)
        Dim Premium As Double = 0


        ' An entered sum assured below 100,000 is raised to 100,000 here. txtSA is overwritten
        ' with the search result at the end of this method.
        If PlanNo = "178" Then
            If Val(txtSA.Text) < 100000 Then
                txtSA.Text = "100000"
            End If
        End If

        ' Age comes from txtNBD only for plan 178. For any other code it stays 0, and the rate
        ' lookup uses age 0.
        If PlanNo = "178" Then Age = Val(txtNBD.Text)

        ' The query is built by joining the numeric values into the text. The plan number in the
        ' SQL is fixed at 178, whatever txtPlanCode holds.
        Dim StQry As String = "select rate from TPrates where planno=178 and term =" & Term & " and premterm =" & Premterm & " and age=" & Age

        Dim mDBConnection As New OleDbConnection(m.strConnXLDB)
        If mDBConnection.State = ConnectionState.Closed Then mDBConnection.Open()
        Dim mDBCommand As OleDbCommand
        mDBCommand = New OleDbCommand(StQry, mDBConnection)
        Dim mDBDataReader As OleDbDataReader = mDBCommand.ExecuteReader()
        mDBDataReader.Read()
        ' Read is called once, so only the first matching row is used. When there is no row,
        ' TPrate stays 0.
        TPrate = 0

        If mDBDataReader.HasRows Then
            TPrate = mDBDataReader("rate")
        End If

        ' The rate is taken out of the reader before the connection closes, because a reader
        ' cannot be read once its connection is closed.
        mDBConnection.Close()
        mDBConnection.Dispose()
        mDBConnection = Nothing
        mDBCommand.Dispose()
        mDBCommand = Nothing

        ' Pass 1 steps by 1,000,000 from 0. It is a pre-test loop, so it does not run at all when
        ' the target is 0 or less.
        Do While Premium < bpremium
            SmallSA = SmallSA + 1000000
            ' The number of instalments per year is chosen by the first letter of the mode: Y and
            ' S divide by 1, H by 2, Q by 4 and M by 12. Any other first letter leaves Div at 0.
            ' The Double division below then gives infinity or NaN, and either one ends the loop
            ' on its first pass.
            Dim Div As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Div = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Div = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Div = 12
            End If

            ' The mode discount is a percentage of the rate and applies only to plan 178. It is 2
            ' for Y, 1 for H, -5 (a 5% loading) for modes starting with Mon, and 0 for the rest.
            ' So an M mode not starting with Mon gets 0.
            Dim DiscountRate As Double = 0
            If PlanNo = "178" Then

                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    DiscountRate = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    DiscountRate = 1
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    DiscountRate = -5
                Else
                    DiscountRate = 0
                End If

            End If


            ' The size rebate is taken off the rate per 1,000 of sum assured. For modes starting
            ' with S it is 7.5 from 200,000 and 12.5 from 500,000; for other modes it is 1.25 and
            ' 2.25. Below 200,000 it is 0. The tier follows the trial SmallSA, so crossing 200,000
            ' or 500,000 lowers the rate used.
            Dim SmallPremDisc As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 7.5

                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 12.5
                End If
            Else

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 1.25


                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 2.25
                End If
            End If
            ' The premium is the rate per 1,000 times the number of thousands, then split by Div
            ' and rounded. Example: TPrate 50 in mode Y gives 50 - 1 - 2.25 = 46.75 at 1,000,000,
            ' so Premium = 46,750.
            Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
            Premium = Math.Round(Premium / Div)


        Loop
        ' This takes back the step that passed the target and clears Premium. Passes 2 to 4 are
        ' post-test loops, so each one always adds at least one step.
        SmallSA = SmallSA - 1000000
        Premium = 0
        Do
            SmallSA = SmallSA + 500000
            Dim Div As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Div = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Div = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Div = 12
            End If

            Dim DiscountRate As Double = 0
            If PlanNo = "178" Then

                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    DiscountRate = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    DiscountRate = 1
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    DiscountRate = -5
                Else
                    DiscountRate = 0
                End If

            End If


            Dim SmallPremDisc As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 7.5

                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 12.5
                End If
            Else

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 1.25


                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 2.25
                End If
            End If
            Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
            Premium = Math.Round(Premium / Div)

        Loop While Premium < bpremium
        ' This is the same backoff for the 500,000 pass. If the first 500,000 step already met the
        ' target, SmallSA returns to where pass 2 began.
        SmallSA = SmallSA - 500000
        Premium = 0
        Do
            SmallSA = SmallSA + 100000
            Dim Div As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Div = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Div = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Div = 12
            End If

            Dim DiscountRate As Double = 0
            If PlanNo = "178" Then

                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    DiscountRate = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    DiscountRate = 1
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    DiscountRate = -5
                Else
                    DiscountRate = 0
                End If

            End If


            Dim SmallPremDisc As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 7.5

                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 12.5
                End If
            Else

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 1.25


                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 2.25
                End If
            End If
            Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
            Premium = Math.Round(Premium / Div)

        Loop While Premium < bpremium
        ' Worked example, continuing TPrate 50, mode Y and a target of 20,000. Pass 1 stops at
        ' 1,000,000 (46,750) and backs off to 0. Pass 2 stops at 500,000 (23,375) and backs off to
        ' 0. Pass 3 gives 19,100 at 400,000 and 23,375 at 500,000, so it backs off to 400,000.
        SmallSA = SmallSA - 100000
        Premium = 0
        ' Pass 4 refines in 5,000 steps. In the example, 415,000 gives 47.75 × 415 = 19,816. Then
        ' 420,000 gives 20,055, which is the first to reach 20,000, so the search ends there.
        Do
            SmallSA = SmallSA + 5000
            Dim Div As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Div = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Div = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Div = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Div = 12
            End If

            Dim DiscountRate As Double = 0
            If PlanNo = "178" Then

                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    DiscountRate = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    DiscountRate = 1
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    DiscountRate = -5
                Else
                    DiscountRate = 0
                End If

            End If

            Dim SmallPremDisc As Double = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 7.5

                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 12.5
                End If
            Else

                If SmallSA < 200000 Then
                    SmallPremDisc = 0
                ElseIf SmallSA >= 200000 And SmallSA < 500000 Then
                    SmallPremDisc = 1.25


                ElseIf SmallSA >= 500000 Then
                    SmallPremDisc = 2.25
                End If
            End If
            Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
            Premium = Math.Round(Premium / Div)

        Loop While Premium < bpremium

        ' There is no backoff after the 5,000 pass, so the first sum assured that meets the target
        ' is kept, together with its computed premium. The Doubles are converted to text by the
        ' default string conversion.
        txtSA.Text = SmallSA
        txtPrm.Text = Premium
        ' Calmaturityamount178 runs only after txtSA and txtPrm hold the new values.
        Calmaturityamount178()

    End Sub

    ''' <summary>
    ''' Runs the same staged search for plan 179, but only when the entered premium is non-zero. It
    ''' differs from the plan 178 method in its starting sum assured, its rate table and its size
    ''' rebate rules. It finishes by calling CalMaturityAmount and showing the survival-benefit
    ''' label.
    ''' </summary>
    Private Sub CalSAfromPrm179()
        If Val(txtPrm.Text) <> 0 Then

            Dim PlanNo As String = txtPlanCode.Text
            Dim Term As Integer = (ComboPolTerm.Text)
            Dim Premterm As Integer = (ComboPPT.Text)
            Dim Mode As String = ComboMode.Text
            Dim Age As Integer = 0
            Dim SmallSA As Double = 0
            Dim bpremium As Double = Val(txtPrm.Text)
            Dim Premium As Double = 0



            If PlanNo = "179" Then
                ' The search starts from 45,000, not 0, so every trial value is 45,000 plus whole
                ' steps. When the target is positive, the smallest result the last pass can give
                ' is 50,000.
                SmallSA = 45000
                Age = Val(txtNBD.Text)
            End If

            ' Rates are read from TPrates179, with the plan number taken from txtPlanCode through
            ' Val. As with plan 178, Age is read from txtNBD only when the code is 179, and no row
            ' leaves TPrate at 0.
            Dim StQry As String = "select rate from TPrates179 where planno=" & Val(PlanNo) & "and term =" & Term & " and premterm =" & Premterm & " and age=" & Age

            Dim mDBConnection As New OleDbConnection(m.strConnXLDB)
            If mDBConnection.State = ConnectionState.Closed Then mDBConnection.Open()
            Dim mDBCommand As OleDbCommand
            mDBCommand = New OleDbCommand(StQry, mDBConnection)
            Dim mDBDataReader As OleDbDataReader = mDBCommand.ExecuteReader()
            mDBDataReader.Read()
            TPrate = 0

            If mDBDataReader.HasRows Then
                TPrate = mDBDataReader("rate")
            End If

            mDBConnection.Close()
            mDBConnection.Dispose()
            mDBConnection = Nothing
            mDBCommand.Dispose()
            mDBCommand = Nothing

            ' Because of the 45,000 base, the first trial in pass 1 is 1,045,000.
            Do While Premium < bpremium
                SmallSA = SmallSA + 1000000
                Dim Div As Integer = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Div = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    Div = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    Div = 12
                End If

                Dim DiscountRate As Double = 0
                If PlanNo = "179" Then

                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        DiscountRate = 2
                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                        DiscountRate = 1
                    ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        DiscountRate = -5
                    Else
                        DiscountRate = 0
                    End If

                End If


                ' The plan 179 size rebate per 1,000 is 0 below 100,000, 5 from 100,000 up to
                ' 199,999, and 7.5 from 200,000. It becomes 0 for every sum assured when the mode
                ' starts with S. Example: TPrate 60, mode H and SmallSA 145,000 give (60 - 0.6 -
                ' 5) × 145 = 7,888, halved to 3,944.
                Dim SmallPremDisc As Double = 0
                If SmallSA >= 100000 Then
                    If SmallSA >= 100000 And SmallSA < 200000 Then
                        SmallPremDisc = 5
                    Else
                        SmallPremDisc = 7.5
                    End If
                Else
                    SmallPremDisc = 0
                End If
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    SmallPremDisc = 0
                End If
                Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
                Premium = Math.Round(Premium / Div)


            Loop
            ' This backs off one step. As with plan 178, passes 2 to 4 then each run at least
            ' once.
            SmallSA = SmallSA - 1000000
            Premium = 0
            Do
                SmallSA = SmallSA + 500000
                Dim Div As Integer = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Div = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    Div = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    Div = 12
                End If

                Dim DiscountRate As Double = 0
                If PlanNo = "179" Then

                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        DiscountRate = 2
                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                        DiscountRate = 1
                    ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        DiscountRate = -5
                    Else
                        DiscountRate = 0
                    End If

                End If


                Dim SmallPremDisc As Double = 0
                If SmallSA >= 100000 Then
                    If SmallSA >= 100000 And SmallSA < 200000 Then
                        SmallPremDisc = 5
                    Else
                        SmallPremDisc = 7.5
                    End If
                Else
                    SmallPremDisc = 0
                End If
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    SmallPremDisc = 0
                End If
                Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
                Premium = Math.Round(Premium / Div)

            Loop While Premium < bpremium
            SmallSA = SmallSA - 500000
            Premium = 0
            Do
                SmallSA = SmallSA + 100000
                Dim Div As Integer = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Div = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    Div = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    Div = 12
                End If

                Dim DiscountRate As Double = 0
                If PlanNo = "179" Then

                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        DiscountRate = 2
                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                        DiscountRate = 1
                    ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        DiscountRate = -5
                    Else
                        DiscountRate = 0
                    End If

                End If


                Dim SmallPremDisc As Double = 0
                If SmallSA >= 100000 Then
                    If SmallSA >= 100000 And SmallSA < 200000 Then
                        SmallPremDisc = 5
                    Else
                        SmallPremDisc = 7.5
                    End If
                Else
                    SmallPremDisc = 0
                End If
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    SmallPremDisc = 0
                End If
                Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
                Premium = Math.Round(Premium / Div)

            Loop While Premium < bpremium
            ' Backing off the 100,000 step lets the 5,000 pass refine from just below the point
            ' where the target was passed.
            SmallSA = SmallSA - 100000
            Premium = 0
            ' No backoff follows this final pass. The kept SmallSA is the first one whose rounded
            ' premium reaches the target.
            Do
                SmallSA = SmallSA + 5000
                Dim Div As Integer = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    Div = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Div = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    Div = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    Div = 12
                End If

                Dim DiscountRate As Double = 0
                If PlanNo = "179" Then

                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        DiscountRate = 2
                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                        DiscountRate = 1
                    ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        DiscountRate = -5
                    Else
                        DiscountRate = 0
                    End If

                End If

                Dim SmallPremDisc As Double = 0
                If SmallSA >= 100000 Then
                    If SmallSA >= 100000 And SmallSA < 200000 Then
                        SmallPremDisc = 5
                    Else
                        SmallPremDisc = 7.5
                    End If
                Else
                    SmallPremDisc = 0
                End If
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    SmallPremDisc = 0
                End If
                Premium = (TPrate - TPrate * DiscountRate / 100 - SmallPremDisc) * SmallSA / 1000
                Premium = Math.Round(Premium / Div)


            Loop While Premium < bpremium
            txtSA.Text = SmallSA
            txtPrm.Text = Premium

            ' CalMaturityAmount runs after the new values are in txtSA and txtPrm. The
            ' survival-benefit label and its text box are then made visible, with fixed white
            ' label text.
            CalMaturityAmount()
            LblSubsPrm.Visible = True
            txtSubsPrm.Visible = True
            LblSubsPrm.ForeColor = Color.White
            LblSubsPrm.Text = "+ Survival Benefits"


        Else
            ' With a zero or non-numeric premium no search runs. The user is prompted, and focus
            ' goes back to txtPrm.
            MsgBox("Please Enter Premium", MsgBoxStyle.Information, m.strCompany)
            txtPrm.Focus()

        End If
    End Sub

End Class
