' Supplies two shared lookup functions on PlanDB that turn their inputs into fixed numbers from
' hard-coded tables. SV816 keys on a Double in quarter steps, and LoanTable817 keys on an integer
' Y inside one of three ranges of an integer T. Each is a chain of independent If statements that
' assign the return value, and each returns 0 when nothing matches. Neither touches any field, so
' they share no state and can be called in any order.
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Management
Imports System.Security.Cryptography
Imports System.Net.Http

Partial Module perfectDBnew
    Partial Class PlanDB
        ''' <summary>
        ''' The keys differ, so at most one assignment runs. Any D that matches no key, such as
        ''' 0.25, 1.1, a negative value or anything above 14.75, leaves the default of 0. Quarter
        ''' steps are exact in Double, but a value carrying rounding error will not equal its key
        ''' and also yields 0.
        ''' </summary>
        Public Shared Function SV816(ByVal D As Double) As Double
            ' 0 is the only key below 1, so 0.25 to 0.75 return 0.
            If D = 0 Then SV816 = 70
            ' From 1 to 2.75 each quarter adds 1.25, so 2.75 gives 99.
            If D = 1 Then SV816 = 90.25
            If D = 1.25 Then SV816 = 91.5
            If D = 1.5 Then SV816 = 92.75
            If D = 1.75 Then SV816 = 94
            If D = 2 Then SV816 = 95.25
            If D = 2.25 Then SV816 = 96.5
            If D = 2.5 Then SV816 = 97.75
            If D = 2.75 Then SV816 = 99
            ' At 3, 6, 9 and 12 the value drops to a lower base (84, 83, 82, 81) and climbs again.
            ' For example, 4.5 gives 84 + 6 × 1.25 = 91.5.
            If D = 3 Then SV816 = 84
            If D = 3.25 Then SV816 = 85.25
            If D = 3.5 Then SV816 = 86.5
            If D = 3.75 Then SV816 = 87.75
            If D = 4 Then SV816 = 89
            If D = 4.25 Then SV816 = 90.25
            If D = 4.5 Then SV816 = 91.5
            If D = 4.75 Then SV816 = 92.75
            If D = 5 Then SV816 = 94
            If D = 5.25 Then SV816 = 95.25
            If D = 5.5 Then SV816 = 96.5
            If D = 5.75 Then SV816 = 97.75
            If D = 6 Then SV816 = 83
            If D = 6.25 Then SV816 = 84.25
            If D = 6.5 Then SV816 = 85.5
            If D = 6.75 Then SV816 = 86.75
            If D = 7 Then SV816 = 88
            If D = 7.25 Then SV816 = 89.25
            If D = 7.5 Then SV816 = 90.5
            If D = 7.75 Then SV816 = 91.75
            If D = 8 Then SV816 = 93
            If D = 8.25 Then SV816 = 94.25
            If D = 8.5 Then SV816 = 95.5
            If D = 8.75 Then SV816 = 96.75
            ' From 9 to 10.75 the step is 1 per quarter, so 10.75 gives 89.
            If D = 9 Then SV816 = 82
            If D = 9.25 Then SV816 = 83
            If D = 9.5 Then SV816 = 84
            If D = 9.75 Then SV816 = 85
            If D = 10 Then SV816 = 86
            If D = 10.25 Then SV816 = 87
            If D = 10.5 Then SV816 = 88
            If D = 10.75 Then SV816 = 89
            ' At 11 the step returns to 1.25, going from 89 to 90.25 with no reset.
            If D = 11 Then SV816 = 90.25
            If D = 11.25 Then SV816 = 91.5
            If D = 11.5 Then SV816 = 92.75
            If D = 11.75 Then SV816 = 94
            ' From 12 each quarter adds 1.5, so 14.75 gives 81 + 11 × 1.5 = 97.5.
            If D = 12 Then SV816 = 81
            If D = 12.25 Then SV816 = 82.5
            If D = 12.5 Then SV816 = 84
            If D = 12.75 Then SV816 = 85.5
            If D = 13 Then SV816 = 87
            If D = 13.25 Then SV816 = 88.5
            If D = 13.5 Then SV816 = 90
            If D = 13.75 Then SV816 = 91.5
            If D = 14 Then SV816 = 93
            If D = 14.25 Then SV816 = 94.5
            If D = 14.5 Then SV816 = 96
            If D = 14.75 Then SV816 = 97.5
        End Function

        ''' <summary>
        ''' The three T bands (10–15, 16–20, 21–25) are disjoint. Each lists Y from 2 up to the
        ''' band's top. Y below 2, Y above that top, or T outside 10–25 returns 0. For example, Y =
        ''' 5 with T = 18 gives 55, while Y = 16 with T = 12 gives 0.
        ''' </summary>
        Public Shared Function LoanTable817(ByVal Y As Integer, ByVal T As Integer) As Double
            ' In this band the value rises from 55 and reaches its ceiling of 90 at Y = 7.
            If Y = 2 And T >= 10 And T <= 15 Then LoanTable817 = 55
            If Y = 3 And T >= 10 And T <= 15 Then LoanTable817 = 60
            If Y = 4 And T >= 10 And T <= 15 Then LoanTable817 = 65
            If Y = 5 And T >= 10 And T <= 15 Then LoanTable817 = 75
            If Y = 6 And T >= 10 And T <= 15 Then LoanTable817 = 80
            If Y = 7 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 8 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 9 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 10 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 11 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 12 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 13 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 14 And T >= 10 And T <= 15 Then LoanTable817 = 90
            If Y = 15 And T >= 10 And T <= 15 Then LoanTable817 = 90

            ' This band starts at 40 and reaches 90 only at Y = 10, so most Y values get less here
            ' than in the first band.
            If Y = 2 And T >= 16 And T <= 20 Then LoanTable817 = 40
            If Y = 3 And T >= 16 And T <= 20 Then LoanTable817 = 45
            If Y = 4 And T >= 16 And T <= 20 Then LoanTable817 = 50
            If Y = 5 And T >= 16 And T <= 20 Then LoanTable817 = 55
            If Y = 6 And T >= 16 And T <= 20 Then LoanTable817 = 60
            If Y = 7 And T >= 16 And T <= 20 Then LoanTable817 = 65
            If Y = 8 And T >= 16 And T <= 20 Then LoanTable817 = 75
            If Y = 9 And T >= 16 And T <= 20 Then LoanTable817 = 80
            If Y = 10 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 11 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 12 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 13 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 14 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 15 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 16 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 17 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 18 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 19 And T >= 16 And T <= 20 Then LoanTable817 = 90
            If Y = 20 And T >= 16 And T <= 20 Then LoanTable817 = 90

            ' This band starts at 30, repeats it for Y = 3, and reaches 90 at Y = 13. For example,
            ' Y = 12 with T = 22 gives 80.
            If Y = 2 And T >= 21 And T <= 25 Then LoanTable817 = 30
            If Y = 3 And T >= 21 And T <= 25 Then LoanTable817 = 30
            If Y = 4 And T >= 21 And T <= 25 Then LoanTable817 = 35
            If Y = 5 And T >= 21 And T <= 25 Then LoanTable817 = 40
            If Y = 6 And T >= 21 And T <= 25 Then LoanTable817 = 45
            If Y = 7 And T >= 21 And T <= 25 Then LoanTable817 = 50
            If Y = 8 And T >= 21 And T <= 25 Then LoanTable817 = 55
            If Y = 9 And T >= 21 And T <= 25 Then LoanTable817 = 60
            If Y = 10 And T >= 21 And T <= 25 Then LoanTable817 = 65
            If Y = 11 And T >= 21 And T <= 25 Then LoanTable817 = 70
            If Y = 12 And T >= 21 And T <= 25 Then LoanTable817 = 80
            If Y = 13 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 14 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 15 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 16 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 17 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 18 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 19 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 20 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 21 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 22 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 23 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 24 And T >= 21 And T <= 25 Then LoanTable817 = 90
            If Y = 25 And T >= 21 And T <= 25 Then LoanTable817 = 90
        End Function

    End Class
End Module
