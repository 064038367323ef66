' Computes two kinds of banded lookup values for numeric codes. N5_Val maps a code PN and an
' amount S, sometimes also P and a term T, to a single number. Some codes use tiered bands filled
' through BV, where the first band that gives a nonzero value wins. Other codes assign the value
' directly. AgeExraAll picks a factor AE from an AE-prefixed helper chosen by code P. It then
' scales BSA by AE into rounded amounts, returned as a six-element array.
Imports System.Data.SQLite

Partial Public Class AllCal

    ''' <summary>
    ''' Each If block tests PN independently, so a later matching block overwrites an earlier
    ''' result. Amounts falling in the gaps between bands leave N5 at 0.
    ''' </summary>
    Public Shared Function N5_Val(ByVal PN As Integer, ByVal S As Integer, ByVal T As Integer, ByVal P As Integer) As Double

        ' Zero means "not yet set" to BV, so the BV chains below depend on starting here.
        Dim N5 As Double = 0

        ' Example: with PN=861, P=1, T=10 and S=600000, the first two bands miss and the third
        ' returns 45. The fourth band is then skipped because N5 is already nonzero. With
        ' S=180000, no band matches, so the result is 0.
        If PN = 861 And P = 1 And T <= 20 Then
            N5 = BV(N5, 0, 175000, 0, S)
            N5 = BV(N5, 200000, 475000, 25, S)
            N5 = BV(N5, 500000, 950000, 45, S)
            N5 = BV(N5, 1000000, 0, 50, S)
        End If

        If PN = 861 And P = 1 And T > 20 Then
            N5 = BV(N5, 0, 175000, 0, S)
            N5 = BV(N5, 200000, 475000, 35, S)
            N5 = BV(N5, 500000, 950000, 55, S)
            N5 = BV(N5, 1000000, 0, 60, S)
        End If

        If PN = 861 And P = 5 And T <= 20 Then
            N5 = BV(N5, 0, 175000, 0, S)
            N5 = BV(N5, 200000, 475000, 7, S)
            N5 = BV(N5, 500000, 950000, 9, S)
            N5 = BV(N5, 1000000, 0, 11, S)
        End If

        If PN = 861 And P = 5 And T > 20 Then
            N5 = BV(N5, 0, 175000, 0, S)
            N5 = BV(N5, 200000, 475000, 9, S)
            N5 = BV(N5, 500000, 950000, 11, S)
            N5 = BV(N5, 1000000, 0, 13, S)
        End If

        ' Code 860 ignores P and T; only S selects the band.
        If PN = 860 Then
            N5 = BV(N5, 0, 275000, 0, S)
            N5 = BV(N5, 300000, 475000, 4, S)
            N5 = BV(N5, 500000, 975000, 5, S)
            N5 = BV(N5, 1000000, 0, 6, S)
        End If
        ' These codes set N5 directly instead of using BV. An S between 195001 and 199999 matches
        ' nothing and stays 0.
        If PN = 914 Or PN = 920 Or PN = 921 Then
            If S <= 195000 Then N5 = 0
            If S >= 200000 And S <= 495000 Then N5 = 2
            If S >= 500000 Then N5 = 3
        End If

        If PN = 915 Then
            If S <= 195000 Then N5 = 0
            If S >= 200000 And S <= 495000 Then N5 = 1.5
            If S >= 500000 And S <= 995000 Then N5 = 2.5
            If S >= 1000000 Then N5 = 3
        End If

        ' Any S above 200000 or below 75000 leaves 0.
        If PN = 927 Then
            If S >= 75000 And S <= 145000 Then N5 = 0
            If S >= 150000 And S <= 200000 Then N5 = 1.5
        End If

        If PN = 932 Then

            If S >= 100000 And S <= 190000 Then N5 = 0
            If S >= 200000 And S <= 490000 Then N5 = 2
            If S >= 500000 Then N5 = 3

        End If

        If PN = 933 Then

            If S >= 100000 And S <= 190000 Then N5 = 0
            If S >= 200000 And S <= 490000 Then N5 = 2
            If S >= 500000 Then N5 = 3

        End If

        If PN = 818 Then
            If S <= 295000 Then N5 = 0
            If S >= 300000 Then N5 = 2
        End If

        ' Runs after the general 818 block, so for P=1 an S of at least 300000 yields 5 instead of
        ' 2.
        If PN = 818 And P = 1 Then
            If S <= 295000 Then N5 = 0
            If S >= 300000 Then N5 = 5
        End If

        ' T must be exactly 9, 12 or 15; any other term leaves 0.
        If PN = 916 Then

            If T = 9 Then
                If S < 75000 Then N5 = 0
                If S >= 75000 And S < 150000 Then N5 = 6
                If S >= 150000 Then N5 = 8
            End If

            If T = 12 Then
                If S < 75000 Then N5 = 0
                If S >= 75000 And S < 150000 Then N5 = 4
                If S >= 150000 Then N5 = 6
            End If

            If T = 15 Then
                If S < 150000 Then N5 = 0
                If S >= 150000 And S < 300000 Then N5 = 3
                If S >= 300000 Then N5 = 5
            End If
        End If

        If PN = 917 Then
            ' Integer division truncates to whole thousands before multiplying, e.g. S=250000
            ' gives 250*25=6250. S above 999999500 matches no band.
            If S >= 50000 And S <= 95000 Then N5 = (S \ 1000) * 0
            If S >= 100000 And S <= 195000 Then N5 = (S \ 1000) * (18)
            If S >= 200000 And S <= 295000 Then N5 = (S \ 1000) * (25)
            If S >= 300000 And S <= 999999500 Then N5 = (S \ 1000) * (30)
        End If

        If PN = 930 Then
            If S <= 490000 Then N5 = 0
            If S >= 500000 And S <= 990000 Then N5 = (0.5)
            If S >= 1000000 Then N5 = (0.75)
        End If

        If PN = 934 Then

            If S >= 100000 And S <= 190000 Then N5 = 0
            If S >= 200000 And S <= 490000 Then N5 = 2
            If S >= 500000 Then N5 = 3

        End If

        If PN = 936 Then
            If S <= 490000 Then N5 = 0
            If S >= 500000 And S <= 990000 Then N5 = (1.25)
            If S >= 1000000 And S <= 1490000 Then N5 = (1.5)
            If S >= 1500000 Then N5 = (1.75)
        End If

        If PN = 937 Then

            If S < 200000 Then N5 = 0
            If S >= 200000 And S <= 480000 Then N5 = 15
            If S >= 500000 And S <= 980000 Then N5 = 20
            If S >= 1000000 Then N5 = 25

        End If

        If PN = 938 Then
            If S <= 290000 Then N5 = 0
            If S >= 300000 And S <= 490000 Then N5 = (1.5)
            If S >= 500000 And S <= 990000 Then N5 = 2
            If S >= 1000000 Then N5 = (2.25)
        End If

        If PN = 946 Then

            If S >= 75000 And S <= 145000 Then N5 = 0
            If S >= 150000 And S <= 295000 Then N5 = 15
            If S >= 300000 And S < 500000 Then N5 = 20
            If S >= 500000 Then N5 = 25

        End If
        If PN = 947 Then

            ' Bands for 947 start at ten million and for 948 at one million. Smaller amounts stay
            ' 0.
            If S >= 10000000 And S <= 19500000 Then N5 = 0
            If S >= 20000000 And S <= 49500000 Then N5 = 0.03
            If S >= 50000000 Then N5 = 0.05

        End If

        If PN = 948 Then

            If S >= 1000000 And S <= 1900000 Then N5 = 0
            If S >= 2000000 And S <= 4900000 Then N5 = 0.03
            If S >= 5000000 Then N5 = 0.05

        End If

        If PN = 945 Then

            If S <= 475000 Then N5 = 0
            If S >= 500000 And S <= 975000 Then N5 = 1.25
            If S >= 1000000 And S <= 2475000 Then N5 = 1.75
            If S >= 2500000 Then N5 = 2

        End If

        If PN = 941 Then

            If S >= 100000 And S <= 180000 Then N5 = 0
            If S >= 200000 And S <= 480000 Then N5 = 2.5
            If S >= 500000 Then N5 = 3

        End If

        Select Case PN
            Case 943, 944
                If S >= 75000 And S <= 190000 Then N5 = 0
                If S >= 200000 And S <= 290000 Then N5 = 1.5
                If S >= 300000 Then N5 = 2
        End Select

        ' P values other than 1 or 5 leave 0 for code 853.
        If PN = 853 Then
            If P = 1 Then
                N5 = BV(N5, 0, 180000, 0, S)
                N5 = BV(N5, 200000, 480000, 20, S)
                N5 = BV(N5, 500000, 950000, 25, S)
                N5 = BV(N5, 1000000, 0, 35, S)
            End If

            If P = 5 Then
                N5 = BV(N5, 0, 180000, 0, S)
                N5 = BV(N5, 200000, 480000, 5, S)
                N5 = BV(N5, 500000, 950000, 7, S)
                N5 = BV(N5, 1000000, 0, 9, S)
            End If

        End If

        Return N5

    End Function

    ''' <summary>
    ''' Returns RV when S lies in the band, otherwise 0. An already nonzero N5 passes through
    ''' unchanged, which makes chained calls first-match-wins. A band whose RV is 0 can never mark a
    ''' match, so evaluation continues to the next band.
    ''' </summary>
    Public Shared Function BV(ByVal N5 As Double, ByVal Min As Integer, ByVal Max As Integer, ByVal RV As Double, ByVal S As Integer) As Double

        If N5 <> 0 Then
            Return N5
        End If

        BV = 0

        ' Max=0 marks an open-ended top band (S>=Min). Min=0 marks a bottom band (S<=Max).
        ' Otherwise both bounds are inclusive.
        If Max = 0 Then
            If S >= Min Then BV = RV
        Else
            If Min = 0 Then
                If S <= Max Then BV = RV
            Else
                If S >= Min And S <= Max Then BV = RV
            End If
        End If

        Return BV

    End Function

    ''' <summary>
    ''' Array layout is index 0-3 for the four divided amounts, index 4 for the single amount and
    ''' index 5 for AE itself. The result is Nothing when P matches no case below.
    ''' </summary>
    Public Shared Function AgeExraAll(ByVal P As Integer, ByVal A As Integer, ByVal T As Integer, ByVal BSA As Integer, ByVal PPT As Integer) As Double()

        Dim AE_F() As Double = Nothing
        Dim AE, H, Q1, M, S As Double
        Dim AEF As Double = 0
        H = 0
        Q1 = 0
        M = 0
        S = 0
        ' Codes with no helper call below, such as 818 and 932, keep AE at 0.
        AE = 0

        If P = 914 Then
            AE = AE814(A, T)
        End If

        If P = 915 Then
            AE = AE815(A, T)
        End If

        If P = 916 Then
            AE = AE816(A, T)
        End If

        If P = 917 Then
            AE = AE817(A, T)
        End If

        ' 918 uses a different helper when PPT is 1. With PPT below 1, AE stays 0.
        If P = 918 And PPT > 1 Then
            AE = AE818(A, T)
        End If

        If P = 918 And PPT = 1 Then
            AE = AE818S(A, T)
        End If

        If P = 920 Then
            AE = AE820(A, T)
        End If

        If P = 921 Then
            AE = AE821(A, T)
        End If
        If P = 922 Then
            AE = AE822(A, T)
        End If
        If P = 923 Then
            AE = AE823(A, T)
        End If
        If P = 926 Then
            AE = AE814(A, T)
        End If
        If P = 927 Then
            AE = AE814(A, T)
        End If
        If P = 943 Then
            AE = AE814(A, T)
        End If
        If P = 944 Then
            AE = AE814(A, T)
        End If

        If P = 930 Then
            AE = AE814(A, T)
        End If

        If P = 933 Then
            AE = AE833(A, T)
        End If

        If P = 941 Then
            AE = AE814(A, T)
        End If

        If P = 945 Then
            AE = AE814(A, T)
        End If

        Select Case P

            Case 914, 915, 920, 921, 922, 923, 927, 930, 933, 941, 943, 944, 945

                ' Math.Round rounds midpoints to even by default. Example: BSA=100000 and AE=2.5
                ' give 250, 125, 62.5→62 and 20.83→21.
                H = Math.Round((BSA * AE / 1000), 0)
                Q1 = Math.Round((BSA * AE / 2000), 0)
                M = Math.Round((BSA * AE / 4000), 0)
                S = Math.Round((BSA * AE / 12000), 0)
                AE_F = New Double(5) {H, Q1, M, S, 0, AE}

            ' These codes fill only the single amount at index 4, leaving indices 0-3 zero.
            Case 916, 917, 926
                AEF = Math.Round((BSA * AE / 1000), 0)
                AE_F = New Double(5) {0, 0, 0, 0, AEF, AE}

            ' 818 reaches here with AE=0, so every amount is 0. For 918 with PPT below 1, neither
            ' branch runs and Nothing is returned.
            Case 818, 918
                If PPT > 1 Then
                    H = Math.Round((BSA * AE / 1000), 0)
                    Q1 = Math.Round((BSA * AE / 2000), 0)
                    M = Math.Round((BSA * AE / 4000), 0)
                    S = Math.Round((BSA * AE / 12000), 0)
                    AE_F = New Double(5) {H, Q1, M, S, 0, AE}
                End If

                If PPT = 1 Then
                    AEF = Math.Round((BSA * AE / 1000), 0)
                    AE_F = New Double(5) {0, 0, 0, 0, AEF, AE}
                End If
            ' 932 always gets an all-zero array, AE included.
            Case 932
                AE_F = New Double(5) {0, 0, 0, 0, 0, 0}

        End Select
        Return AE_F

    End Function


End Class
