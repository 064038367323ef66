' Looks up a pair of settlement option amounts in a hard-coded table and returns them as a
' two-element array. The table is keyed by a year count and a row number. Element 0 holds the
' fixed amount, which depends only on the year count. Element 1 holds the minimum life amount,
' which depends on both inputs. The function is shared and reads no database or class state, so
' calls need no particular order and give the same result for the same arguments.
Imports Perfect_Agent_Plus.AllFun
Imports System.Data.SQLite


Partial Public Class AllCal

    ''' <summary>
    ''' The table covers So_Yrs 2 through 10 and So_row 1 up to So_Yrs. Any other pair matches no
    ''' branch and returns {0.0, 0.0}. That includes row 0, negative values, years of 11 or more, or
    ''' a row above the year count.
    ''' </summary>
    Public Shared Function SettlementOption(ByVal So_Yrs As Integer, ByVal So_row As Integer) As Double()
        ' Both locals start at zero so an unmatched pair yields zeros rather than leftover values.
        ' A new table entry must assign both locals, or the one it skips keeps 0.0.
        Dim Fixed_Amt As Double = 0.0
        Dim Min_Life_Amt As Double = 0.0

        '************ Settlement Options Amounts Calculation Starts Here ********

        Dim SettlementOption_Rate As Double() = New Double(1) {}
        ' These zeros are overwritten by the two locals before the return, so the result always
        ' comes from Fixed_Amt and Min_Life_Amt.
        SettlementOption_Rate(0) = 0.0
        SettlementOption_Rate(1) = 0.0
        ' Each If tests both arguments for equality, and no two blocks share a pair, so at most
        ' one block runs and their order does not matter. Example: So_Yrs=2, So_row=1 returns
        ' {514.56, 485.43}.
        If (So_Yrs = 2 AndAlso So_row = 1) Then
            Fixed_Amt = 514.56
            Min_Life_Amt = 485.43
        End If
        ' When the row equals the year count, the minimum life amount is 0.0. This holds for every
        ' year count from 2 to 10.
        If (So_Yrs = 2 AndAlso So_row = 2) Then
            Fixed_Amt = 514.56
            Min_Life_Amt = 0.0
        End If
        ' Within one year count the fixed amount stays the same while the minimum life amount
        ' falls as the row rises. For 3 years, rows 1, 2 and 3 give 647.06, 332.95 and 0.0, each
        ' paired with 352.93.
        If (So_Yrs = 3 AndAlso So_row = 1) Then
            Fixed_Amt = 352.93
            Min_Life_Amt = 647.06
        End If
        If (So_Yrs = 3 AndAlso So_row = 2) Then
            Fixed_Amt = 352.93
            Min_Life_Amt = 332.95
        End If
        If (So_Yrs = 3 AndAlso So_row = 3) Then
            Fixed_Amt = 352.93
            Min_Life_Amt = 0.0
        End If
        If (So_Yrs = 4 AndAlso So_row = 1) Then
            Fixed_Amt = 272.26
            Min_Life_Amt = 727.76
        End If
        If (So_Yrs = 4 AndAlso So_row = 2) Then
            Fixed_Amt = 272.26
            Min_Life_Amt = 499.16
        End If
        If (So_Yrs = 4 AndAlso So_row = 3) Then
            Fixed_Amt = 272.26
            Min_Life_Amt = 256.85
        End If
        If (So_Yrs = 4 AndAlso So_row = 4) Then
            Fixed_Amt = 272.26
            Min_Life_Amt = 0.0
        End If
        ' Five years has five rows. Example: So_Yrs=5, So_row=3 returns {223.96, 410.6}.
        If (So_Yrs = 5 AndAlso So_row = 1) Then
            Fixed_Amt = 223.96
            Min_Life_Amt = 776.04
        End If
        If (So_Yrs = 5 AndAlso So_row = 2) Then
            Fixed_Amt = 223.96
            Min_Life_Amt = 598.64
        End If
        If (So_Yrs = 5 AndAlso So_row = 3) Then
            Fixed_Amt = 223.96
            Min_Life_Amt = 410.6
        End If
        If (So_Yrs = 5 AndAlso So_row = 4) Then
            Fixed_Amt = 223.96
            Min_Life_Amt = 211.28
        End If
        If (So_Yrs = 5 AndAlso So_row = 5) Then
            Fixed_Amt = 223.96
            Min_Life_Amt = 0.0
        End If
        If (So_Yrs = 6 AndAlso So_row = 1) Then
            Fixed_Amt = 191.85
            Min_Life_Amt = 808.14
        End If
        If (So_Yrs = 6 AndAlso So_row = 2) Then
            Fixed_Amt = 191.85
            Min_Life_Amt = 664.78
        End If
        If (So_Yrs = 6 AndAlso So_row = 3) Then
            Fixed_Amt = 191.85
            Min_Life_Amt = 512.82
        End If
        If (So_Yrs = 6 AndAlso So_row = 4) Then
            Fixed_Amt = 191.85
            Min_Life_Amt = 351.74
        End If
        If (So_Yrs = 6 AndAlso So_row = 5) Then
            Fixed_Amt = 191.85
            Min_Life_Amt = 180.99
        End If
        If (So_Yrs = 6 AndAlso So_row = 6) Then
            Fixed_Amt = 191.85
            Min_Life_Amt = 0.0
        End If
        ' The fixed amount shrinks as the year count grows, from 514.56 at 2 years down to 128.18
        ' at 10. Seven years uses 169.0 on every one of its seven rows.
        If (So_Yrs = 7 AndAlso So_row = 1) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 831.05
        End If
        If (So_Yrs = 7 AndAlso So_row = 2) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 711.91
        End If
        If (So_Yrs = 7 AndAlso So_row = 3) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 585.62
        End If
        If (So_Yrs = 7 AndAlso So_row = 4) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 451.75
        End If
        If (So_Yrs = 7 AndAlso So_row = 5) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 309.85
        End If
        If (So_Yrs = 7 AndAlso So_row = 6) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 159.44
        End If
        If (So_Yrs = 7 AndAlso So_row = 7) Then
            Fixed_Amt = 169.0
            Min_Life_Amt = 0.0
        End If
        If (So_Yrs = 8 AndAlso So_row = 1) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 848.07
        End If
        If (So_Yrs = 8 AndAlso So_row = 2) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 747.03
        End If
        If (So_Yrs = 8 AndAlso So_row = 3) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 639.93
        End If
        If (So_Yrs = 8 AndAlso So_row = 4) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 526.41
        End If
        If (So_Yrs = 8 AndAlso So_row = 5) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 406.08
        End If
        If (So_Yrs = 8 AndAlso So_row = 6) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 278.53
        End If
        If (So_Yrs = 8 AndAlso So_row = 7) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 143.32
        End If
        If (So_Yrs = 8 AndAlso So_row = 8) Then
            Fixed_Amt = 151.92
            Min_Life_Amt = 0.0
        End If
        If (So_Yrs = 9 AndAlso So_row = 1) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 861.29
        End If
        If (So_Yrs = 9 AndAlso So_row = 2) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 774.27
        End If
        If (So_Yrs = 9 AndAlso So_row = 3) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 682.03
        End If
        If (So_Yrs = 9 AndAlso So_row = 4) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 584.25
        End If
        If (So_Yrs = 9 AndAlso So_row = 5) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 480.61
        End If
        If (So_Yrs = 9 AndAlso So_row = 6) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 370.75
        End If
        If (So_Yrs = 9 AndAlso So_row = 7) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 254.29
        End If
        If (So_Yrs = 9 AndAlso So_row = 8) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 130.85
        End If
        If (So_Yrs = 9 AndAlso So_row = 9) Then
            Fixed_Amt = 138.7
            Min_Life_Amt = 0.0
        End If
        ' Ten years is the largest year count in the table and has ten rows. Its minimum life
        ' amount runs from 871.85 at row 1 down to 0.0 at row 10.
        If (So_Yrs = 10 AndAlso So_row = 1) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 871.85
        End If
        If (So_Yrs = 10 AndAlso So_row = 2) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 795.98
        End If
        If (So_Yrs = 10 AndAlso So_row = 3) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 715.56
        End If
        If (So_Yrs = 10 AndAlso So_row = 4) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 630.31
        End If
        If (So_Yrs = 10 AndAlso So_row = 5) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 539.95
        End If
        If (So_Yrs = 10 AndAlso So_row = 6) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 444.16
        End If
        If (So_Yrs = 10 AndAlso So_row = 7) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 342.63
        End If
        If (So_Yrs = 10 AndAlso So_row = 8) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 235.01
        End If
        If (So_Yrs = 10 AndAlso So_row = 9) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 120.93
        End If
        If (So_Yrs = 10 AndAlso So_row = 10) Then
            Fixed_Amt = 128.18
            Min_Life_Amt = 0.0
        End If

        ' The slot order is fixed: index 0 holds the fixed amount and index 1 the minimum life
        ' amount. A caller reading them the other way round would swap the two values.
        SettlementOption_Rate(0) = Fixed_Amt
        SettlementOption_Rate(1) = Min_Life_Amt

        ' A new array is created on each call, so a caller may change the returned values without
        ' affecting later calls.
        Return SettlementOption_Rate

        '************ Settlement Options Amounts Calculation Ends Here **********
    End Function

End Class
