' Builds a cash-flow table for each plan row in DVPlan and then appends a totals row. GenCashFlow
' empties the output grids and copies the pension checkbox into X.ConvertToPension. It then reads
' each plan row's cells into typed locals and hands them, with option flags from checkboxes, to
' the AllCal routine chosen by the row's plan ID. Those routines write rows into DataGridView1,
' and for some IDs into DataGridView1Pen. After the loop, DoSummaryDV1 totals four columns of
' DataGridView1 through NumOn, so it must run only once every plan has written its rows.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Text.RegularExpressions
Imports Perfect_Agent_Plus.OfflineServices
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every illustration from scratch on each call, so the output grids never mix rows
    ''' from two runs.
    ''' </summary>
    Private Sub GenCashFlow()
        ' The grids are cleared first so that rows and the Total row from an earlier run are not
        ' summed again by DoSummaryDV1. DataGridView2 and DGVPEN are only cleared here and are not
        ' filled in this method.
        DataGridView1.Rows.Clear()
        DataGridView1Pen.Rows.Clear()
        DataGridView2.Rows.Clear()
        DGVPEN.Rows.Clear()

        ' Set once before the loop, so every AllCal call in this run sees the same pension
        ' setting.
        If toPension.Checked Then
            X.ConvertToPension = "YES"
        Else
            X.ConvertToPension = "NO"
        End If
        With DVPlan
            ' Counting to Count - 2 stops one short, so the last row of DVPlan is never read. With
            ' fewer than two rows the body does not run, only the summary does.
            For A As Integer = 0 To .Rows.Count - 2

                ' Cell values are converted implicitly to each declared type. Column 7 is read
                ' twice: as the Double DurAlive and, further down, as the Integer PenStartYear.
                Dim PID As Integer = .Item(0, A).Value
                Dim Rate As Integer = .Item(1, A).Value
                Dim SR2 As Integer = .Item(2, A).Value
                Dim Term As Integer = .Item(3, A).Value
                Dim DOC As String = .Item(4, A).Value ' DOC
                Dim DOB1 As Integer = .Item(5, A).Value
                Dim DOB2 As Integer = .Item(6, A).Value
                Dim DurAlive As Double = .Item(7, A).Value

                Dim LoanInt As Double = .Item(8, A).Value
                Dim PensionTo As Double = .Item(10, A).Value
                Dim MBBONUS As Double = .Item(12, A).Value
                Dim OB As Double = .Item(28, A).Value
                Dim CI_Max As String = .Item(11, A).Value
                Dim SinRiderAmount As String = .Item(25, A).Value
                Dim PenStartYear As Integer = .Item(7, A).Value ' Pension Start in Year
                Dim IS_after_dth As String = .Item(26, A).Value
                Dim ByDefaultLoan As String = "Yes"
                ' The loan flag becomes "NO" only when the loan interest cell is exactly zero. Any
                ' other value, negative included, leaves "Yes".
                If LoanInt = 0 Then ByDefaultLoan = "NO"
                Dim ByDefaultBonus As String = "Yes"
                ' ByDefaultBonus and PenduMode are fixed values here, not taken from the form.
                Dim PenduMode As String = "Yearly"
                Dim TR As String = "NO"
                Dim CirSA As String = "NO"
                Dim PWB As String = "NO"
                ' These three flags come from form checkboxes, so they are the same for every plan
                ' row in one run.
                If CheckTRSA.Checked Then TR = "YES"
                If CheckCirSA.Checked Then CirSA = "YES"
                If CheckPWB.Checked Then PWB = "YES"

                Dim Mode1 As String = "0"
                ' For plan 934 the rate is raised by a fixed step for the chosen combo text before
                ' the call further down. For example, a rate of 100 with "10% SA Every 5 Year"
                ' becomes 160. The text must match exactly, and any other text leaves Rate
                ' unchanged.
                If PID = 934 Then
                    If ComboFor834.Text = "No Survival Benefit" Then
                        Rate = Rate + 20
                    End If
                    If ComboFor834.Text = "5% SA Every 5 Year" Then
                        Rate = Rate + 40
                    End If
                    If ComboFor834.Text = "10% SA Every 5 Year" Then
                        Rate = Rate + 60
                    End If
                    If ComboFor834.Text = "15% SA Every 5 Year" Then
                        Rate = Rate + 80
                    End If

                End If
                ' Each ID is tested with its own If rather than ElseIf. Because the IDs are
                ' distinct, at most one routine runs per row, and an ID matching none of them adds
                ' no rows. Plan 861 alone also receives X.TP_Option, and it passes OB where most
                ' calls pass MBBONUS.
                If PID = 861 Then
                    AllCal.GSF_ENDOW861(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                    PensionTo, OB, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1, X.TP_Option)
                End If
                If PID = 860 Then
                    AllCal.GSF_ENDOW860(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If
                If PID = 914 Then
                    AllCal.GSF_ENDOW814(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If
                If PID = 915 Then
                    AllCal.GSF_ENDOW815(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If
                If PID = 916 Then
                    AllCal.GSF_SGL816(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 917 Then
                    AllCal.GSF_SGL817(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1)
                End If
                If PID = 920 Then
                    AllCal.GSF_MB820(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1)
                End If
                If PID = 921 Then
                    AllCal.GSF_MB821(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1)
                End If
                If PID = 822 Then
                    AllCal.GSF_ENDOW822(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1)
                End If
                If PID = 823 Then
                    AllCal.GSF_ENDOW823(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1)
                End If
                ' Plan 818 writes to both DataGridView1 and DataGridView1Pen. Its rider amount and
                ' IS_after_dth cells go through CInt, so they must hold numeric text. Otherwise
                ' CInt throws and the run stops before the summary is added.
                If PID = 818 Then
                    AllCal.GSF_SGL818(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, CInt(SinRiderAmount), PenduMode, CInt(IS_after_dth), TR, CirSA, DataGridView1, DataGridView1Pen)
                End If
                ' This call and several below pass OB and the literal "Yes" after the grid,
                ' instead of TR and CirSA.
                If PID = 826 Then
                    AllCal.GSF_MB826(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                       PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 827 Then
                    AllCal.GSF_ENDOW827(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 830 Then
                    AllCal.GSF_ENDOW830(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                    PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If
                If PID = 831 Then
                    AllCal.GSF_MB831(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                ' Plans 932, 933 and 934 also receive Page and the PWB checkbox flag.
                If PID = 932 Then
                    AllCal.GSF_ENDOW832(PID, Page, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, PWB, DataGridView1)
                End If
                If PID = 933 Then
                    AllCal.GSF_ENDOW833(PID, Page, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, PWB, DataGridView1)
                End If
                ' Plan 189 uses a shorter signature: no PID. It takes the rider amount, column 7
                ' as the Integer PenStartYear, and the pension grid.
                If PID = 189 Then
                    AllCal.GSF_ENDOW189(Rate, CInt(SinRiderAmount), PenStartYear, DOC, PensionTo, PenduMode, DataGridView1, DataGridView1Pen)
                End If
                ' This call relies on the Rate adjustment made above for the same ID, so that
                ' block must stay before this call.
                If PID = 934 Then
                    AllCal.GSF_ENDOW834(PID, Page, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, PWB, DataGridView1)
                End If
                If PID = 936 Then
                    AllCal.GSF_ENDOW836(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If

                If PID = 937 Then
                    AllCal.GSF_SGL837(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 938 Then
                    AllCal.GSF_ENDOW838(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If
                ' Plan 941 passes OB where most calls pass MBBONUS, and the literal "Yes" where
                ' most pass ByDefaultBonus.
                If PID = 941 Then
                    AllCal.GSF_MB841(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                   PensionTo, OB, "Yes", CI_Max, TR, CirSA, DataGridView1)
                End If
                ' Plans 943 and 944 share one routine, and each passes its own PID to it.
                If PID = 943 Then
                    AllCal.GSF_ENDOW843_844(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                       PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 944 Then
                    AllCal.GSF_ENDOW843_844(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                       PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 945 Then
                    AllCal.GSF_ENDOW845(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1)
                End If
                If PID = 946 Then
                    AllCal.GSF_ENDOW846(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, DataGridView1, OB, "Yes")
                End If
                If PID = 947 Then
                    AllCal.GSF_ENDOW847(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1, OB, "Yes")
                End If
                If PID = 948 Then
                    AllCal.GSF_ENDOW848(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1, OB, "Yes")
                End If
                If PID = 953 Then
                    AllCal.GSF_ENDOW853(PID, Rate, SR2, Term, DOC, DOB1, DOB2, DurAlive, LoanInt, ByDefaultLoan,
                        PensionTo, MBBONUS, ByDefaultBonus, CI_Max, TR, CirSA, DataGridView1, OB, "Yes")
                End If

            Next
            ' Runs once, after every plan, and sums every row then in DataGridView1.
            DoSummaryDV1()
            ' Resets the pension flag only after every plan has been processed. If any calculation
            ' throws, the reset is skipped and the flag stays "YES" until the next run sets it
            ' from the checkbox.
            X.ConvertToPension = "NO"
        End With
    End Sub
    ''' <summary>
    ''' Adds one "Total" row to DataGridView1 holding the sums of columns 4, 5, 6 and 9 over all
    ''' rows present when it is called.
    ''' </summary>
    Private Sub DoSummaryDV1()
        Dim S22 As Integer 'Premium Paying Term
        Dim S222 As Integer ' Premium Amount
        Dim S4 As Integer ' SBC
        Dim S6 As Integer 'SB
        S22 = 0
        S222 = 0
        S4 = 0
        S6 = 0

        ' Every row present is counted. Calling this again without clearing would add the first
        ' Total row into the new totals; GenCashFlow clears the grid beforehand for that reason.
        For A As Integer = 0 To DataGridView1.RowCount - 1

            ' NumOn returns a String, and adding it to an Integer relies on implicit numeric
            ' conversion. For example, cells "1,20,000" and "5000" in column 5 give S222 = 125000.
            ' A sum beyond the Integer range throws an overflow error.
            S22 = S22 + NumOn(DataGridView1.Item(4, A).Value) 'PPT
            S222 = S222 + NumOn(DataGridView1.Item(5, A).Value) 'Premium AMount
            S4 = S4 + NumOn(DataGridView1.Item(6, A).Value)
            S6 = S6 + NumOn(DataGridView1.Item(9, A).Value)

        Next
        ' The ten values line up with the grid's columns: the label goes in column 0, the four
        ' sums go back under the columns they came from, and the other cells are blank.
        DataGridView1.Rows.Add("Total", "", "", "", S22, S222, S4, "", "", S6)

    End Sub
    ''' <summary>
    ''' Keeps only the characters 0 to 9, so separators and text vanish: "Rs. 1,25,000" becomes
    ''' "125000". A value with no digits at all becomes "0".
    ''' </summary>
    Public Function NumOn(ByVal SendVal As String) As String
        Dim tt As String

        tt = Regex.Replace(SendVal, "[^0-9]", "")
        ' The "0" fallback gives the caller's addition a number to convert when a cell holds no
        ' digits.
        If tt = "" Then tt = "0"
        Return tt
    End Function

End Class
