' Maps integer pairs to Double factors through hard-coded tables written as runs of independent If
' blocks, with no shared state and no required call order. AE818 and AE818S look up the exact pair
' (A, T), while AE820 and AE821 look up A alone and accept T without reading it. Each function
' starts from 1.5, lets every matching block overwrite it and returns whatever is left, so any key
' that is not listed, including gaps between listed keys, yields 1.5 rather than an interpolated
' value. Every listed result is a multiple of 0.05. The same pair can give very different results
' in different functions: (43, 21) gives 1.3 from AE818 but 7.4 from AE818S.
Partial Public Class AllCal
    ''' <summary>
    ''' Three-entry table keyed on the exact pair: (43, 21) gives 1.3, (43, 22) gives 1.35 and (44,
    ''' 21) gives 1.4, all below the 1.5 fallback. The arguments are not interchangeable, so (21,
    ''' 43) falls through to 1.5. Negative, zero or out-of-table inputs also get 1.5; nothing is
    ''' validated and no exception is raised.
    ''' </summary>
    Public Shared Function AE818(ByVal A As Integer, ByVal T As Integer) As Double
        ' Fallback returned for every pair that no block below matches; the listed values can only
        ' lower the result from here.
        Dim AE818r As Double = 1.5
        ' VB And does not short-circuit, so both comparisons run on every call; with plain Integer
        ' compares this has no side effects. The three conditions cannot match at the same time,
        ' so the order of the blocks does not affect the result.
        If (A = 43) And (T = 21) Then
            AE818r = 1.3
        End If
        If (A = 43) And (T = 22) Then
            AE818r = 1.35
        End If
        ' (44, 22) is not listed, so it returns 1.5, which is higher than the 1.4 given for (44,
        ' 21).
        If (A = 44) And (T = 21) Then
            AE818r = 1.4
        End If
        ' Returns either the fallback or the single matched value; the caller gets no signal
        ' telling which of the two happened.
        Return AE818r
    End Function

    ''' <summary>
    ''' Large two-key table: each block compares A and T for exact equality, and a match overwrites
    ''' the running result. Listed keys span A from 20 to 58 and T from 7 to 35, but only some
    ''' combinations appear, so (43, 7) or (20, 20) still return 1.5. Within a listed run the result
    ''' grows as either argument grows; along T = 10, for example, A = 45, 46, 47 and 48 give 1.5,
    ''' 1.65, 1.85 and 2.
    ''' </summary>
    Public Shared Function AE818S(ByVal A As Integer, ByVal T As Integer) As Double
        ' Default for unlisted pairs. Every block below is tested on every call, even after a
        ' match, so the run time does not depend on which pair is passed.
        Dim AE818Sr As Double = 1.5
        ' (48, 9) and (45, 10) assign 1.5, the same as the default, so deleting them would change
        ' no result; they are the low ends of the T = 9 and T = 10 runs.
        If (A = 48) And (T = 9) Then
            AE818Sr = 1.5
        End If
        If (A = 45) And (T = 10) Then
            AE818Sr = 1.5
        End If
        ' T = 7 appears only for A = 57 and 58, giving 1.55 and 1.7; every other A paired with T =
        ' 7 returns the default.
        If (A = 57) And (T = 7) Then
            AE818Sr = 1.55
        End If
        If (A = 52) And (T = 8) Then
            AE818Sr = 1.6
        End If
        If (A = 46) And (T = 10) Then
            AE818Sr = 1.65
        End If
        If (A = 49) And (T = 9) Then
            AE818Sr = 1.65
        End If
        If (A = 53) And (T = 8) Then
            AE818Sr = 1.7
        End If
        If (A = 58) And (T = 7) Then
            AE818Sr = 1.7
        End If
        ' (44, 11) starts the T = 11 run, which climbs 44 → 1.75, 45 → 1.95, 46 → 2.1, 47 → 2.35,
        ' 48 → 2.55, 49 → 2.8 and continues up to 54 → 4.2.
        If (A = 44) And (T = 11) Then
            AE818Sr = 1.75
        End If
        If (A = 47) And (T = 10) Then
            AE818Sr = 1.85
        End If
        If (A = 54) And (T = 8) Then
            AE818Sr = 1.85
        End If
        If (A = 50) And (T = 9) Then
            AE818Sr = 1.85
        End If
        If (A = 45) And (T = 11) Then
            AE818Sr = 1.95
        End If
        If (A = 55) And (T = 8) Then
            AE818Sr = 2
        End If
        If (A = 51) And (T = 9) Then
            AE818Sr = 2
        End If
        ' Blocks are ordered roughly by rising result, not by A or T, so the entries for one row
        ' or column are scattered; to find or edit a pair, search for both numbers together. If
        ' the same pair were listed twice, the later block would win, because each match
        ' overwrites the previous value.
        If (A = 43) And (T = 12) Then
            AE818Sr = 2
        End If
        If (A = 48) And (T = 10) Then
            AE818Sr = 2
        End If
        If (A = 46) And (T = 11) Then
            AE818Sr = 2.1
        End If
        If (A = 56) And (T = 8) Then
            AE818Sr = 2.15
        End If
        If (A = 52) And (T = 9) Then
            AE818Sr = 2.15
        End If
        If (A = 44) And (T = 12) Then
            AE818Sr = 2.2
        End If
        If (A = 49) And (T = 10) Then
            AE818Sr = 2.2
        End If
        If (A = 42) And (T = 13) Then
            AE818Sr = 2.2
        End If
        If (A = 47) And (T = 11) Then
            AE818Sr = 2.35
        End If
        If (A = 57) And (T = 8) Then
            AE818Sr = 2.35
        End If
        If (A = 53) And (T = 9) Then
            AE818Sr = 2.35
        End If
        If (A = 45) And (T = 12) Then
            AE818Sr = 2.4
        End If
        ' Pairs whose A and T add up to 55 form a steady ladder as A falls and T rises: (45, 10) →
        ' 1.5, (43, 12) → 2, (41, 14) → 2.4, (39, 16) → 2.8, (35, 20) → 3.4, (30, 25) → 3.9, (25,
        ' 30) → 4.4, ending at (20, 35) → 4.85.
        If (A = 41) And (T = 14) Then
            AE818Sr = 2.4
        End If
        If (A = 50) And (T = 10) Then
            AE818Sr = 2.4
        End If
        If (A = 43) And (T = 13) Then
            AE818Sr = 2.4
        End If
        If (A = 54) And (T = 9) Then
            AE818Sr = 2.55
        End If
        If (A = 48) And (T = 11) Then
            AE818Sr = 2.55
        End If
        If (A = 40) And (T = 15) Then
            AE818Sr = 2.6
        End If
        If (A = 51) And (T = 10) Then
            AE818Sr = 2.6
        End If
        If (A = 44) And (T = 13) Then
            AE818Sr = 2.65
        End If
        If (A = 42) And (T = 14) Then
            AE818Sr = 2.65
        End If
        If (A = 46) And (T = 12) Then
            AE818Sr = 2.65
        End If
        If (A = 55) And (T = 9) Then
            AE818Sr = 2.75
        End If
        If (A = 39) And (T = 16) Then
            AE818Sr = 2.8
        End If
        If (A = 49) And (T = 11) Then
            AE818Sr = 2.8
        End If
        If (A = 41) And (T = 15) Then
            AE818Sr = 2.85
        End If
        If (A = 52) And (T = 10) Then
            AE818Sr = 2.85
        End If
        If (A = 45) And (T = 13) Then
            AE818Sr = 2.9
        End If
        If (A = 43) And (T = 14) Then
            AE818Sr = 2.9
        End If
        If (A = 47) And (T = 12) Then
            AE818Sr = 2.9
        End If
        If (A = 38) And (T = 17) Then
            AE818Sr = 2.95
        End If
        ' (56, 9) → 2.95 ends the T = 9 run that began at (48, 9) → 1.5, passing 50 → 1.85, 52 →
        ' 2.15 and 54 → 2.55; with T = 9, any A below 48 or above 56 gets the default.
        If (A = 56) And (T = 9) Then
            AE818Sr = 2.95
        End If
        If (A = 50) And (T = 11) Then
            AE818Sr = 3.05
        End If
        If (A = 40) And (T = 16) Then
            AE818Sr = 3.05
        End If
        If (A = 37) And (T = 18) Then
            AE818Sr = 3.1
        End If
        If (A = 42) And (T = 15) Then
            AE818Sr = 3.1
        End If
        If (A = 53) And (T = 10) Then
            AE818Sr = 3.1
        End If
        If (A = 44) And (T = 14) Then
            AE818Sr = 3.15
        End If
        If (A = 48) And (T = 12) Then
            AE818Sr = 3.15
        End If
        If (A = 46) And (T = 13) Then
            AE818Sr = 3.2
        End If
        If (A = 36) And (T = 19) Then
            AE818Sr = 3.25
        End If
        If (A = 39) And (T = 17) Then
            AE818Sr = 3.25
        End If
        If (A = 51) And (T = 11) Then
            AE818Sr = 3.3
        End If
        If (A = 54) And (T = 10) Then
            AE818Sr = 3.35
        End If
        If (A = 41) And (T = 16) Then
            AE818Sr = 3.35
        End If
        If (A = 38) And (T = 18) Then
            AE818Sr = 3.4
        End If
        ' Swapping the arguments selects a different entry: (35, 20) is 3.4 here, while (20, 35)
        ' is 4.85 further down, so callers must pass A and T in this order.
        If (A = 35) And (T = 20) Then
            AE818Sr = 3.4
        End If
        If (A = 43) And (T = 15) Then
            AE818Sr = 3.4
        End If
        If (A = 45) And (T = 14) Then
            AE818Sr = 3.45
        End If
        If (A = 49) And (T = 12) Then
            AE818Sr = 3.45
        End If
        If (A = 34) And (T = 21) Then
            AE818Sr = 3.5
        End If
        If (A = 40) And (T = 17) Then
            AE818Sr = 3.5
        End If
        If (A = 47) And (T = 13) Then
            AE818Sr = 3.5
        End If
        If (A = 37) And (T = 19) Then
            AE818Sr = 3.55
        End If
        If (A = 33) And (T = 22) Then
            AE818Sr = 3.6
        End If
        If (A = 55) And (T = 10) Then
            AE818Sr = 3.6
        End If
        If (A = 52) And (T = 11) Then
            AE818Sr = 3.6
        End If
        If (A = 36) And (T = 20) Then
            AE818Sr = 3.65
        End If
        If (A = 42) And (T = 16) Then
            AE818Sr = 3.65
        End If
        If (A = 32) And (T = 23) Then
            AE818Sr = 3.7
        End If
        If (A = 39) And (T = 18) Then
            AE818Sr = 3.7
        End If
        If (A = 44) And (T = 15) Then
            AE818Sr = 3.75
        End If
        If (A = 50) And (T = 12) Then
            AE818Sr = 3.75
        End If
        If (A = 31) And (T = 24) Then
            AE818Sr = 3.8
        End If
        If (A = 35) And (T = 21) Then
            AE818Sr = 3.8
        End If
        If (A = 46) And (T = 14) Then
            AE818Sr = 3.8
        End If
        If (A = 48) And (T = 13) Then
            AE818Sr = 3.8
        End If
        If (A = 41) And (T = 17) Then
            AE818Sr = 3.85
        End If
        If (A = 38) And (T = 19) Then
            AE818Sr = 3.85
        End If
        If (A = 53) And (T = 11) Then
            AE818Sr = 3.9
        End If
        If (A = 34) And (T = 22) Then
            AE818Sr = 3.9
        End If
        ' (30, 25) opens the A = 30 row. Worked example: T = 25 → 3.9, 26 → 4.3, 27 → 4.7, 28 →
        ' 5.1, 29 → 5.55, 30 → 6, 31 → 6.5, 32 → 6.95, 33 → 7.5, 34 → 8, 35 → 8.55. With A = 30, a
        ' T of 24 or lower, or 36 or higher, drops straight to 1.5.
        If (A = 30) And (T = 25) Then
            AE818Sr = 3.9
        End If
        If (A = 43) And (T = 16) Then
            AE818Sr = 3.95
        End If
        If (A = 37) And (T = 20) Then
            AE818Sr = 4
        End If
        If (A = 29) And (T = 26) Then
            AE818Sr = 4
        End If
        If (A = 33) And (T = 23) Then
            AE818Sr = 4
        End If
        If (A = 40) And (T = 18) Then
            AE818Sr = 4.05
        End If
        If (A = 51) And (T = 12) Then
            AE818Sr = 4.05
        End If
        If (A = 28) And (T = 27) Then
            AE818Sr = 4.1
        End If
        If (A = 32) And (T = 24) Then
            AE818Sr = 4.1
        End If
        If (A = 45) And (T = 15) Then
            AE818Sr = 4.1
        End If
        If (A = 36) And (T = 21) Then
            AE818Sr = 4.1
        End If
        If (A = 47) And (T = 14) Then
            AE818Sr = 4.15
        End If
        If (A = 49) And (T = 13) Then
            AE818Sr = 4.15
        End If
        If (A = 54) And (T = 11) Then
            AE818Sr = 4.2
        End If
        If (A = 42) And (T = 17) Then
            AE818Sr = 4.2
        End If
        If (A = 39) And (T = 19) Then
            AE818Sr = 4.2
        End If
        If (A = 31) And (T = 25) Then
            AE818Sr = 4.2
        End If
        If (A = 27) And (T = 28) Then
            AE818Sr = 4.2
        End If
        If (A = 35) And (T = 22) Then
            AE818Sr = 4.25
        End If
        If (A = 26) And (T = 29) Then
            AE818Sr = 4.3
        End If
        If (A = 30) And (T = 26) Then
            AE818Sr = 4.3
        End If
        If (A = 34) And (T = 23) Then
            AE818Sr = 4.35
        End If
        If (A = 44) And (T = 16) Then
            AE818Sr = 4.35
        End If
        If (A = 38) And (T = 20) Then
            AE818Sr = 4.35
        End If
        If (A = 41) And (T = 18) Then
            AE818Sr = 4.4
        End If
        If (A = 25) And (T = 30) Then
            AE818Sr = 4.4
        End If
        If (A = 29) And (T = 27) Then
            AE818Sr = 4.4
        End If
        If (A = 52) And (T = 12) Then
            AE818Sr = 4.4
        End If
        If (A = 33) And (T = 24) Then
            AE818Sr = 4.45
        End If
        If (A = 46) And (T = 15) Then
            AE818Sr = 4.45
        End If
        If (A = 32) And (T = 25) Then
            AE818Sr = 4.5
        End If
        ' (28, 28) is the first pair with A equal to T. Along that diagonal the table gives 4.5
        ' here, then 5.2 at (29, 29), 6 at (30, 30), 6.95 at (31, 31) and 8.05 at (32, 32).
        If (A = 28) And (T = 28) Then
            AE818Sr = 4.5
        End If
        If (A = 50) And (T = 13) Then
            AE818Sr = 4.5
        End If
        If (A = 37) And (T = 21) Then
            AE818Sr = 4.5
        End If
        If (A = 24) And (T = 31) Then
            AE818Sr = 4.5
        End If
        If (A = 48) And (T = 14) Then
            AE818Sr = 4.55
        End If
        If (A = 27) And (T = 29) Then
            AE818Sr = 4.55
        End If
        If (A = 36) And (T = 22) Then
            AE818Sr = 4.6
        End If
        If (A = 31) And (T = 26) Then
            AE818Sr = 4.6
        End If
        If (A = 43) And (T = 17) Then
            AE818Sr = 4.6
        End If
        If (A = 40) And (T = 19) Then
            AE818Sr = 4.6
        End If
        If (A = 23) And (T = 32) Then
            AE818Sr = 4.6
        End If
        If (A = 26) And (T = 30) Then
            AE818Sr = 4.65
        End If
        If (A = 22) And (T = 33) Then
            AE818Sr = 4.7
        End If
        If (A = 30) And (T = 27) Then
            AE818Sr = 4.7
        End If
        If (A = 35) And (T = 23) Then
            AE818Sr = 4.7
        End If
        If (A = 45) And (T = 16) Then
            AE818Sr = 4.75
        End If
        If (A = 25) And (T = 31) Then
            AE818Sr = 4.75
        End If
        If (A = 21) And (T = 34) Then
            AE818Sr = 4.75
        End If
        If (A = 29) And (T = 28) Then
            AE818Sr = 4.75
        End If
        If (A = 53) And (T = 12) Then
            AE818Sr = 4.75
        End If
        If (A = 39) And (T = 20) Then
            AE818Sr = 4.75
        End If
        If (A = 42) And (T = 18) Then
            AE818Sr = 4.8
        End If
        If (A = 34) And (T = 24) Then
            AE818Sr = 4.8
        End If
        If (A = 28) And (T = 29) Then
            AE818Sr = 4.85
        End If
        If (A = 24) And (T = 32) Then
            AE818Sr = 4.85
        End If
        If (A = 20) And (T = 35) Then
            AE818Sr = 4.85
        End If
        If (A = 47) And (T = 15) Then
            AE818Sr = 4.85
        End If
        If (A = 51) And (T = 13) Then
            AE818Sr = 4.9
        End If
        If (A = 38) And (T = 21) Then
            AE818Sr = 4.9
        End If
        If (A = 23) And (T = 33) Then
            AE818Sr = 4.9
        End If
        If (A = 33) And (T = 25) Then
            AE818Sr = 4.9
        End If
        If (A = 49) And (T = 14) Then
            AE818Sr = 4.95
        End If
        If (A = 32) And (T = 26) Then
            AE818Sr = 4.95
        End If
        If (A = 27) And (T = 30) Then
            AE818Sr = 4.95
        End If
        If (A = 26) And (T = 31) Then
            AE818Sr = 5
        End If
        If (A = 41) And (T = 19) Then
            AE818Sr = 5
        End If
        If (A = 44) And (T = 17) Then
            AE818Sr = 5
        End If
        If (A = 22) And (T = 34) Then
            AE818Sr = 5
        End If
        If (A = 37) And (T = 22) Then
            AE818Sr = 5
        End If
        If (A = 31) And (T = 27) Then
            AE818Sr = 5.05
        End If
        If (A = 21) And (T = 35) Then
            AE818Sr = 5.05
        End If
        If (A = 36) And (T = 23) Then
            AE818Sr = 5.1
        End If
        If (A = 30) And (T = 28) Then
            AE818Sr = 5.1
        End If
        If (A = 25) And (T = 32) Then
            AE818Sr = 5.1
        End If
        If (A = 40) And (T = 20) Then
            AE818Sr = 5.15
        End If
        If (A = 24) And (T = 33) Then
            AE818Sr = 5.2
        End If
        If (A = 35) And (T = 24) Then
            AE818Sr = 5.2
        End If
        If (A = 43) And (T = 18) Then
            AE818Sr = 5.2
        End If
        If (A = 29) And (T = 29) Then
            AE818Sr = 5.2
        End If
        If (A = 46) And (T = 16) Then
            AE818Sr = 5.2
        End If
        If (A = 23) And (T = 34) Then
            AE818Sr = 5.25
        End If
        If (A = 28) And (T = 30) Then
            AE818Sr = 5.25
        End If
        If (A = 34) And (T = 25) Then
            AE818Sr = 5.3
        End If
        If (A = 52) And (T = 13) Then
            AE818Sr = 5.3
        End If
        If (A = 39) And (T = 21) Then
            AE818Sr = 5.3
        End If
        If (A = 27) And (T = 31) Then
            AE818Sr = 5.3
        End If
        If (A = 22) And (T = 35) Then
            AE818Sr = 5.3
        End If
        If (A = 48) And (T = 15) Then
            AE818Sr = 5.3
        End If
        If (A = 50) And (T = 14) Then
            AE818Sr = 5.35
        End If
        If (A = 33) And (T = 26) Then
            AE818Sr = 5.35
        End If
        If (A = 26) And (T = 32) Then
            AE818Sr = 5.4
        End If
        If (A = 32) And (T = 27) Then
            AE818Sr = 5.4
        End If
        If (A = 38) And (T = 22) Then
            AE818Sr = 5.45
        End If
        If (A = 42) And (T = 19) Then
            AE818Sr = 5.45
        End If
        If (A = 25) And (T = 33) Then
            AE818Sr = 5.45
        End If
        If (A = 45) And (T = 17) Then
            AE818Sr = 5.45
        End If
        If (A = 31) And (T = 28) Then
            AE818Sr = 5.5
        End If
        If (A = 30) And (T = 29) Then
            AE818Sr = 5.55
        End If
        If (A = 24) And (T = 34) Then
            AE818Sr = 5.55
        End If
        If (A = 37) And (T = 23) Then
            AE818Sr = 5.55
        End If
        If (A = 41) And (T = 20) Then
            AE818Sr = 5.6
        End If
        If (A = 29) And (T = 30) Then
            AE818Sr = 5.6
        End If
        If (A = 23) And (T = 35) Then
            AE818Sr = 5.6
        End If
        If (A = 47) And (T = 16) Then
            AE818Sr = 5.65
        End If
        If (A = 28) And (T = 31) Then
            AE818Sr = 5.65
        End If
        If (A = 36) And (T = 24) Then
            AE818Sr = 5.65
        End If
        If (A = 44) And (T = 18) Then
            AE818Sr = 5.7
        End If
        If (A = 27) And (T = 32) Then
            AE818Sr = 5.75
        End If
        If (A = 35) And (T = 25) Then
            AE818Sr = 5.75
        End If
        If (A = 49) And (T = 15) Then
            AE818Sr = 5.75
        End If
        If (A = 51) And (T = 14) Then
            AE818Sr = 5.8
        End If
        If (A = 26) And (T = 33) Then
            AE818Sr = 5.8
        End If
        If (A = 34) And (T = 26) Then
            AE818Sr = 5.8
        End If
        If (A = 40) And (T = 21) Then
            AE818Sr = 5.8
        End If
        If (A = 33) And (T = 27) Then
            AE818Sr = 5.85
        End If
        If (A = 25) And (T = 34) Then
            AE818Sr = 5.85
        End If
        If (A = 39) And (T = 22) Then
            AE818Sr = 5.9
        End If
        If (A = 32) And (T = 28) Then
            AE818Sr = 5.9
        End If
        If (A = 24) And (T = 35) Then
            AE818Sr = 5.9
        End If
        If (A = 43) And (T = 19) Then
            AE818Sr = 5.9
        End If
        If (A = 31) And (T = 29) Then
            AE818Sr = 5.95
        End If
        If (A = 46) And (T = 17) Then
            AE818Sr = 5.95
        End If
        If (A = 30) And (T = 30) Then
            AE818Sr = 6
        End If
        If (A = 29) And (T = 31) Then
            AE818Sr = 6.05
        End If
        If (A = 38) And (T = 23) Then
            AE818Sr = 6.05
        End If
        If (A = 28) And (T = 32) Then
            AE818Sr = 6.1
        End If
        If (A = 42) And (T = 20) Then
            AE818Sr = 6.1
        End If
        If (A = 48) And (T = 16) Then
            AE818Sr = 6.1
        End If
        If (A = 37) And (T = 24) Then
            AE818Sr = 6.15
        End If
        If (A = 27) And (T = 33) Then
            AE818Sr = 6.15
        End If
        If (A = 26) And (T = 34) Then
            AE818Sr = 6.2
        End If
        If (A = 36) And (T = 25) Then
            AE818Sr = 6.2
        End If
        If (A = 45) And (T = 18) Then
            AE818Sr = 6.2
        End If
        If (A = 25) And (T = 35) Then
            AE818Sr = 6.25
        End If
        If (A = 50) And (T = 15) Then
            AE818Sr = 6.25
        End If
        If (A = 35) And (T = 26) Then
            AE818Sr = 6.3
        End If
        If (A = 41) And (T = 21) Then
            AE818Sr = 6.3
        End If
        If (A = 34) And (T = 27) Then
            AE818Sr = 6.35
        End If
        If (A = 33) And (T = 28) Then
            AE818Sr = 6.35
        End If
        If (A = 32) And (T = 29) Then
            AE818Sr = 6.4
        End If
        If (A = 40) And (T = 22) Then
            AE818Sr = 6.4
        End If
        If (A = 47) And (T = 17) Then
            AE818Sr = 6.45
        End If
        If (A = 44) And (T = 19) Then
            AE818Sr = 6.45
        End If
        If (A = 31) And (T = 30) Then
            AE818Sr = 6.45
        End If
        If (A = 30) And (T = 31) Then
            AE818Sr = 6.5
        End If
        If (A = 29) And (T = 32) Then
            AE818Sr = 6.5
        End If
        If (A = 28) And (T = 33) Then
            AE818Sr = 6.55
        End If
        If (A = 39) And (T = 23) Then
            AE818Sr = 6.55
        End If
        If (A = 26) And (T = 35) Then
            AE818Sr = 6.6
        End If
        If (A = 27) And (T = 34) Then
            AE818Sr = 6.6
        End If
        If (A = 43) And (T = 20) Then
            AE818Sr = 6.65
        End If
        If (A = 49) And (T = 16) Then
            AE818Sr = 6.65
        End If
        If (A = 38) And (T = 24) Then
            AE818Sr = 6.65
        End If
        If (A = 46) And (T = 18) Then
            AE818Sr = 6.75
        End If
        If (A = 37) And (T = 25) Then
            AE818Sr = 6.75
        End If
        If (A = 36) And (T = 26) Then
            AE818Sr = 6.8
        End If
        If (A = 42) And (T = 21) Then
            AE818Sr = 6.8
        End If
        If (A = 35) And (T = 27) Then
            AE818Sr = 6.85
        End If
        If (A = 33) And (T = 29) Then
            AE818Sr = 6.9
        End If
        If (A = 34) And (T = 28) Then
            AE818Sr = 6.9
        End If
        If (A = 32) And (T = 30) Then
            AE818Sr = 6.95
        End If
        If (A = 30) And (T = 32) Then
            AE818Sr = 6.95
        End If
        If (A = 41) And (T = 22) Then
            AE818Sr = 6.95
        End If
        If (A = 31) And (T = 31) Then
            AE818Sr = 6.95
        End If
        If (A = 28) And (T = 34) Then
            AE818Sr = 7
        End If
        If (A = 29) And (T = 33) Then
            AE818Sr = 7
        End If
        If (A = 48) And (T = 17) Then
            AE818Sr = 7
        End If
        If (A = 45) And (T = 19) Then
            AE818Sr = 7
        End If
        If (A = 27) And (T = 35) Then
            AE818Sr = 7.05
        End If
        If (A = 40) And (T = 23) Then
            AE818Sr = 7.1
        End If
        If (A = 44) And (T = 20) Then
            AE818Sr = 7.2
        End If
        If (A = 39) And (T = 24) Then
            AE818Sr = 7.2
        End If
        If (A = 38) And (T = 25) Then
            AE818Sr = 7.3
        End If
        If (A = 47) And (T = 18) Then
            AE818Sr = 7.3
        End If
        If (A = 37) And (T = 26) Then
            AE818Sr = 7.35
        End If
        If (A = 36) And (T = 27) Then
            AE818Sr = 7.4
        End If
        ' (43, 21) gives 7.4 here, while AE818 maps the same pair to 1.3; the two tables are
        ' independent and share only the 1.5 fallback.
        If (A = 43) And (T = 21) Then
            AE818Sr = 7.4
        End If
        If (A = 34) And (T = 29) Then
            AE818Sr = 7.45
        End If
        If (A = 35) And (T = 28) Then
            AE818Sr = 7.45
        End If
        If (A = 33) And (T = 30) Then
            AE818Sr = 7.45
        End If
        If (A = 30) And (T = 33) Then
            AE818Sr = 7.5
        End If
        If (A = 29) And (T = 34) Then
            AE818Sr = 7.5
        End If
        If (A = 32) And (T = 31) Then
            AE818Sr = 7.5
        End If
        If (A = 31) And (T = 32) Then
            AE818Sr = 7.5
        End If
        If (A = 28) And (T = 35) Then
            AE818Sr = 7.5
        End If
        If (A = 42) And (T = 22) Then
            AE818Sr = 7.55
        End If
        If (A = 46) And (T = 19) Then
            AE818Sr = 7.6
        End If
        If (A = 41) And (T = 23) Then
            AE818Sr = 7.7
        End If
        If (A = 40) And (T = 24) Then
            AE818Sr = 7.8
        End If
        If (A = 45) And (T = 20) Then
            AE818Sr = 7.8
        End If
        If (A = 39) And (T = 25) Then
            AE818Sr = 7.9
        End If
        If (A = 38) And (T = 26) Then
            AE818Sr = 7.95
        End If
        If (A = 30) And (T = 34) Then
            AE818Sr = 8
        End If
        If (A = 37) And (T = 27) Then
            AE818Sr = 8
        End If
        If (A = 29) And (T = 35) Then
            AE818Sr = 8
        End If
        If (A = 31) And (T = 33) Then
            AE818Sr = 8
        End If
        If (A = 44) And (T = 21) Then
            AE818Sr = 8
        End If
        If (A = 32) And (T = 32) Then
            AE818Sr = 8.05
        End If
        If (A = 36) And (T = 28) Then
            AE818Sr = 8.05
        End If
        If (A = 33) And (T = 31) Then
            AE818Sr = 8.05
        End If
        If (A = 35) And (T = 29) Then
            AE818Sr = 8.05
        End If
        If (A = 34) And (T = 30) Then
            AE818Sr = 8.05
        End If
        If (A = 43) And (T = 22) Then
            AE818Sr = 8.2
        End If
        If (A = 42) And (T = 23) Then
            AE818Sr = 8.35
        End If
        If (A = 41) And (T = 24) Then
            AE818Sr = 8.45
        End If
        If (A = 40) And (T = 25) Then
            AE818Sr = 8.55
        End If
        If (A = 30) And (T = 35) Then
            AE818Sr = 8.55
        End If
        If (A = 31) And (T = 34) Then
            AE818Sr = 8.6
        End If
        If (A = 32) And (T = 33) Then
            AE818Sr = 8.6
        End If
        If (A = 39) And (T = 26) Then
            AE818Sr = 8.6
        End If
        If (A = 33) And (T = 32) Then
            AE818Sr = 8.65
        End If
        If (A = 38) And (T = 27) Then
            AE818Sr = 8.65
        End If
        ' The final blocks reach 8.7, the highest value in this table, at (34, 31), (35, 30), (36,
        ' 29) and (37, 28).
        If (A = 35) And (T = 30) Then
            AE818Sr = 8.7
        End If
        If (A = 36) And (T = 29) Then
            AE818Sr = 8.7
        End If
        If (A = 34) And (T = 31) Then
            AE818Sr = 8.7
        End If
        If (A = 37) And (T = 28) Then
            AE818Sr = 8.7
        End If

        ' The result is either 1.5 or the value from the last matching block; no rounding,
        ' clamping or interpolation is applied.
        Return AE818Sr
    End Function
    ''' <summary>
    ''' One-key table on A. T is accepted but never read, so every T gives the same result for a
    ''' given A. A from 38 to 50 maps to values running from 1.45 to 3.75; any other A, including 37
    ''' or 51, returns 1.5.
    ''' </summary>
    Public Shared Function AE820(ByVal A As Integer, ByVal T As Integer) As Double
        ' Fallback for any A outside 38..50. It is higher than the A = 38 entry, so results do not
        ' rise steadily across the lower edge: A = 37 gives 1.5, 38 gives 1.45 and 39 gives 1.6.
        Dim AE820r As Double = 1.5
        ' Each condition tests a different value of A, so at most one block matches and the order
        ' of the blocks does not matter. The step between neighbours is 0.1 to 0.2 below A = 46
        ' and a steady 0.25 from 46 to 50; for example, 47 → 3, 48 → 3.25 and 49 → 3.5.
        If (A = 38) Then
            AE820r = 1.45
        End If
        If (A = 39) Then
            AE820r = 1.6
        End If
        If (A = 40) Then
            AE820r = 1.7
        End If
        If (A = 41) Then
            AE820r = 1.85
        End If
        If (A = 42) Then
            AE820r = 2
        End If
        If (A = 43) Then
            AE820r = 2.2
        End If
        If (A = 44) Then
            AE820r = 2.35
        End If
        If (A = 45) Then
            AE820r = 2.55
        End If
        If (A = 46) Then
            AE820r = 2.75
        End If
        If (A = 47) Then
            AE820r = 3
        End If
        If (A = 48) Then
            AE820r = 3.25
        End If
        If (A = 49) Then
            AE820r = 3.5
        End If
        ' A = 50 is the last entry; A = 51 drops back to the 1.5 fallback rather than continuing
        ' the 0.25 steps to 4.
        If (A = 50) Then
            AE820r = 3.75
        End If
        ' Returns the fallback or the one matched value unchanged.
        Return AE820r
    End Function

    ''' <summary>
    ''' Same one-key shape as AE820, with T unused, but it covers only A from 38 to 45. For each
    ''' shared A it gives 0.1 to 0.15 more; for example, A = 42 gives 2.15 here against 2 from
    ''' AE820. From A = 46 on the two differ sharply: AE820 gives 2.75 for 46, while this function
    ''' falls back to 1.5.
    ''' </summary>
    Public Shared Function AE821(ByVal A As Integer, ByVal T As Integer) As Double
        ' Fallback for any A outside 38..45. Unlike AE820, the A = 38 value of 1.55 is above this
        ' fallback, so the run rises from its lower edge instead of dipping.
        Dim AE821r As Double = 1.5
        ' Distinct A values again make the blocks mutually exclusive. The steps widen from 0.1 or
        ' 0.15 in the low range to 0.2 at the top, ending at 44 → 2.5 and 45 → 2.7.
        If (A = 38) Then
            AE821r = 1.55
        End If
        If (A = 39) Then
            AE821r = 1.7
        End If
        If (A = 40) Then
            AE821r = 1.8
        End If
        If (A = 41) Then
            AE821r = 1.95
        End If
        If (A = 42) Then
            AE821r = 2.15
        End If
        If (A = 43) Then
            AE821r = 2.3
        End If
        If (A = 44) Then
            AE821r = 2.5
        End If
        ' A = 45 is the last listed key; 46 and above return 1.5, a drop of 1.2 from this entry.
        If (A = 45) Then
            AE821r = 2.7
        End If
        ' Returns the fallback or the one matching value; T has no influence on the result.
        Return AE821r
    End Function
End Class
