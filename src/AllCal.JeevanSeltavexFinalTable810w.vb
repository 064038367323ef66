Partial Public Class AllCal


    ''' <summary>
    ''' Returns the table rate for age A, option PT and payment mode PM, or 0 when the joined key is
    ''' not listed. The key is built from three parts in order: the age as decimal digits, one
    ''' letter for PT (1 gives A, up to 10 gives J), and PM exactly as passed. The table covers ages
    ''' 30 to 85 and the mode letters Y, H, Q and M, so every listed key has four characters, such
    ''' as "52DQ". Matching is ordinal and case-sensitive, so "y" or "Yearly" finds nothing and the
    ''' result is 0. The function keeps no state between calls and reads nothing but its three
    ''' arguments. Every listed rate is positive, so a caller can treat 0 as "no rate for this
    ''' input" and not as a real rate.
    ''' </summary>
    Public Shared Function JeevanSeltavexFinalTable810w(ByVal A As Integer, ByVal PT As Integer, ByVal PM As String) As Double
        ' Converting an Integer gives plain digits with no padding or grouping, so an age from 30
        ' to 85 adds exactly two characters to the key. Ages below 30 or above 85, zero and
        ' negative ages still build a key. That key is not in the table, so those ages fall
        ' through to 0 and raise no error.
        Dim CellValue As String = Convert.ToString(A)
        ' Starts empty, so a PT outside 1 to 10 adds nothing to the key. The key is plain
        ' concatenation, so in that case only the age and PM decide the match. For example, A=30,
        ' PT=0 and PM="AQ" build "30AQ", the same key as PT=1 with PM="Q", and both return 69.9.
        ' PM is therefore expected to be one of the single letters the table uses.
        Dim PTva As String = ""
        ' Each test compares PT with a different constant, so at most one of these ten assignments
        ' runs. PT=7, for instance, yields "G". The letters follow PT in order, A for 1 through J
        ' for 10, and the table keys use these same letters. Changing a mapping here would send
        ' that option's lookups to another option's rates.
        If PT = 1 Then
            ' Option 1 is coded as A. At age 30 its four keys give 71.9 yearly, 70.6 half-yearly,
            ' 69.9 quarterly and 69.4 monthly. At age 85 the same keys give 224.5, 211.7, 205.8
            ' and 202.0. The rate falls as the payment mode gets more frequent, and at age 85 it
            ' is roughly three times the age-30 value.
            PTva = "A"
        End If
        If PT = 2 Then
            ' Option 2 is coded as B. At age 30 its rates are 71.9, 70.5, 69.8 and 69.4 for Y, H,
            ' Q and M, almost the same as option 1. At age 85 they are 176.8, 171.3, 168.6 and
            ' 166.9, so its yearly rate ends 47.7 below option 1's 224.5.
            PTva = "B"
        End If
        If PT = 3 Then
            ' Option 3 is coded as C. At age 30 its rates are 71.8, 70.4, 69.7 and 69.3 for Y, H,
            ' Q and M. At age 85 they are 130.7, 127.9, 126.6 and 125.7. Its yearly rate rises by
            ' 58.9 across the age range, much less than options 1 and 2.
            PTva = "C"
        End If
        If PT = 4 Then
            ' Option 4 is coded as D. At age 30 its rates are 71.6, 70.3, 69.6 and 69.2 for Y, H,
            ' Q and M. At age 85 they are 105.4, 103.4, 102.4 and 101.8, so the yearly rate grows
            ' by 33.8 from the youngest age to the oldest.
            PTva = "D"
        End If
        If PT = 5 Then
            ' Option 5 is coded as E. At age 30 its rates are 71.5, 70.1, 69.5 and 69.1 for Y, H,
            ' Q and M. At age 85 they are 91.8, 90.1, 89.2 and 88.7. The yearly rate rises by only
            ' 20.3 across all 56 ages.
            PTva = "E"
        End If
        If PT = 6 Then
            ' Option 6 is coded as F. At age 30 its rates are 68.9, 67.6, 67.0 and 66.5 for Y, H,
            ' Q and M. At age 85 they are 76.3, 71.9, 69.9 and 68.7. Its yearly rate gains 7.4
            ' across the table, while the monthly rate gains just 2.2.
            PTva = "F"
        End If
        If PT = 7 Then
            ' Option 7 is coded as G. At age 30 its half-yearly and quarterly rates are 51.8 and
            ' 51.4, the lowest of any option at that age. At age 85 it gives 203.8, 193.1, 188.2
            ' and 185.1 for Y, H, Q and M, and its yearly rate there is second only to option 1.
            PTva = "G"
        End If
        If PT = 8 Then
            ' Option 8 is coded as H. At age 30 its rates are 70.8, 69.5, 68.8 and 68.4 for Y, H,
            ' Q and M. At age 85 they are 178.1, 169.9, 166.0 and 163.6, just above option 2 in
            ' every mode at that age.
            PTva = "H"
        End If
        If PT = 9 Then
            ' Option 9 is coded as I. At age 30 its rates are 69.7, 68.5, 67.8 and 67.4 for Y, H,
            ' Q and M. At age 85 they are 147.5, 141.9, 141.9 and 137.4. At that age the
            ' half-yearly and quarterly rates are the same number.
            PTva = "I"
        End If
        ' 10 is the last option the table holds. An eleventh option would need its own letter here
        ' and four new keys in each of the 56 age blocks, 224 in all. Without those keys it would
        ' always return 0.
        If PT = 10 Then
            ' Option 10 is coded as J. At age 30 its half-yearly and quarterly rates are 67.4 and
            ' 66.7. At age 85 they are 71.0 and 69.7, and its yearly rate rises only from 68.6 to
            ' 73.9. It is the flattest option in the table.
            PTva = "J"
        End If
        ' Worked example: A=45, PT=3 and PM="H" give "45" + "C" + "H" = "45CH", which the table
        ' maps to 75.6. PM is appended unchanged, so a trailing space or a lowercase letter
        ' produces a key that matches nothing. If PM is Nothing, VB string concatenation treats it
        ' as empty, the key has no mode letter, and the result is 0.
        Dim FinalVal As String = CellValue + PTva + PM
        ' 0.0# is a Double literal, and this default is the answer for every key the table lacks.
        ' Every If below runs on every call; none returns early or uses ElseIf. As long as each
        ' key appears once, the order of the entries has no effect on the result. If a key were
        ' listed twice, the later assignment would overwrite the earlier one without any warning.
        ' The literals are decimal values stored as Double, so 69.9 comes back as the nearest
        ' binary value, not an exact tenth.
        Dim Result As Double = 0.0#
        ' Age 30 block. The entries are grouped by age, 40 per age (10 options times 4 modes), in
        ' no fixed order of option or mode within a block. Here A=30, PT=1 and PM="Y" build
        ' "30AY", which gives 71.9. The same option paid monthly, "30AM", gives 69.4. Option 7 is
        ' far lower at this age, 52.5 yearly and 51.2 monthly, while option 10 gives 68.6 yearly
        ' and 66.3 monthly.
        If FinalVal.Equals("30AQ") Then
            ' This is the first table entry. Option 1 at age 30 gives 69.9 quarterly, which sits
            ' between the half-yearly 70.6 and the monthly 69.4. The four modes for this option
            ' span 2.5 at age 30, from 71.9 down to 69.4.
            Result = 69.9
        End If
        ' Option 6 at age 30 has the full set 68.9 yearly, 67.6 half-yearly, 67.0 quarterly and
        ' 66.5 monthly. Its yearly-to-monthly spread is 2.4, close to option 1's 2.5 at the same
        ' age.
        If FinalVal.Equals("30FY") Then
            Result = 68.9
        End If
        If FinalVal.Equals("30FH") Then
            Result = 67.6
        End If
        If FinalVal.Equals("30CM") Then
            Result = 69.3
        End If
        If FinalVal.Equals("30DQ") Then
            Result = 69.6
        End If
        If FinalVal.Equals("30IY") Then
            Result = 69.7
        End If
        If FinalVal.Equals("30AM") Then
            Result = 69.4
        End If
        ' Option 8 at age 30 has the set 70.8, 69.5, 68.8 and 68.4 for Y, H, Q and M. Each of
        ' these is 1.1 below the matching option 1 value except quarterly, which is 1.1 below as
        ' well, at 69.9 against 68.8.
        If FinalVal.Equals("30HQ") Then
            Result = 68.8
        End If
        If FinalVal.Equals("30BM") Then
            Result = 69.4
        End If
        If FinalVal.Equals("30EY") Then
            Result = 71.5
        End If
        If FinalVal.Equals("30IH") Then
            Result = 68.5
        End If
        If FinalVal.Equals("30JQ") Then
            Result = 66.7
        End If
        If FinalVal.Equals("30DH") Then
            Result = 70.3
        End If
        If FinalVal.Equals("30GH") Then
            Result = 51.8
        End If
        If FinalVal.Equals("30EH") Then
            Result = 70.1
        End If
        If FinalVal.Equals("30IM") Then
            Result = 67.4
        End If
        If FinalVal.Equals("30GM") Then
            Result = 51.2
        End If
        If FinalVal.Equals("30FM") Then
            Result = 66.5
        End If
        If FinalVal.Equals("30CY") Then
            Result = 71.8
        End If
        If FinalVal.Equals("30EM") Then
            Result = 69.1
        End If
        If FinalVal.Equals("30FQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("30BQ") Then
            Result = 69.8
        End If
        If FinalVal.Equals("30HY") Then
            Result = 70.8
        End If
        If FinalVal.Equals("30HH") Then
            Result = 69.5
        End If
        ' Option 9 at age 30 has the set 69.7 yearly, 68.5 half-yearly, 67.8 quarterly and 67.4
        ' monthly. These place it between option 8 and option 10 in every mode at this age.
        If FinalVal.Equals("30IQ") Then
            Result = 67.8
        End If
        If FinalVal.Equals("30EQ") Then
            Result = 69.5
        End If
        If FinalVal.Equals("30JM") Then
            Result = 66.3
        End If
        If FinalVal.Equals("30CH") Then
            Result = 70.4
        End If
        If FinalVal.Equals("30HM") Then
            Result = 68.4
        End If
        If FinalVal.Equals("30CQ") Then
            Result = 69.7
        End If
        If FinalVal.Equals("30AH") Then
            Result = 70.6
        End If
        If FinalVal.Equals("30DY") Then
            Result = 71.6
        End If
        If FinalVal.Equals("30BH") Then
            Result = 70.5
        End If
        If FinalVal.Equals("30GQ") Then
            Result = 51.4
        End If
        ' "30AY" and "30BY" both hold 71.9, so options 1 and 2 share the yearly rate at age 30.
        ' Their half-yearly rates differ by 0.1, 70.6 against 70.5, and their monthly rates are
        ' both 69.4.
        If FinalVal.Equals("30AY") Then
            Result = 71.9
        End If
        If FinalVal.Equals("30GY") Then
            Result = 52.5
        End If
        If FinalVal.Equals("30DM") Then
            Result = 69.2
        End If
        If FinalVal.Equals("30JY") Then
            Result = 68.6
        End If
        If FinalVal.Equals("30BY") Then
            Result = 71.9
        End If
        If FinalVal.Equals("30JH") Then
            Result = 67.4
        End If
        ' Age 31 block, 40 entries. "31AY" gives 72.1, which is 0.2 above the age-30 value, and
        ' "31AM" gives 69.6. Option 7 yearly, "31GY", is 52.8, and option 7 monthly is 51.4.
        ' Option 10 is unchanged from age 30 at 68.6 yearly and 66.3 monthly.
        If FinalVal.Equals("31GM") Then
            Result = 51.4
        End If
        If FinalVal.Equals("31IM") Then
            Result = 67.5
        End If
        If FinalVal.Equals("31JY") Then
            Result = 68.6
        End If
        If FinalVal.Equals("31AQ") Then
            Result = 70.1
        End If
        If FinalVal.Equals("31GQ") Then
            Result = 51.6
        End If
        If FinalVal.Equals("31BM") Then
            Result = 69.6
        End If
        If FinalVal.Equals("31IQ") Then
            Result = 67.9
        End If
        If FinalVal.Equals("31IY") Then
            Result = 69.8
        End If
        If FinalVal.Equals("31FM") Then
            Result = 66.6
        End If
        If FinalVal.Equals("31DY") Then
            Result = 71.8
        End If
        If FinalVal.Equals("31CY") Then
            Result = 72.0
        End If
        If FinalVal.Equals("31AH") Then
            Result = 70.8
        End If
        If FinalVal.Equals("31HH") Then
            Result = 69.6
        End If
        ' Option 6 hardly changes between ages 30 and 31. FQ stays 67.0 and FH stays 67.6, while
        ' FY moves from 68.9 to 69.0 and FM from 66.5 to 66.6.
        If FinalVal.Equals("31FQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("31CH") Then
            Result = 70.6
        End If
        If FinalVal.Equals("31HY") Then
            Result = 71.0
        End If
        If FinalVal.Equals("31DM") Then
            Result = 69.4
        End If
        If FinalVal.Equals("31AY") Then
            Result = 72.1
        End If
        ' "31BQ" and "31CQ" both give 70.0, so options 2 and 3 tie on the quarterly rate at this
        ' age. Their yearly rates still differ, 72.1 against 72.0. Equal values under different
        ' keys are harmless, because only the key selects an entry.
        If FinalVal.Equals("31BQ") Then
            Result = 70.0
        End If
        If FinalVal.Equals("31CQ") Then
            Result = 70.0
        End If
        If FinalVal.Equals("31DH") Then
            Result = 70.5
        End If
        If FinalVal.Equals("31FY") Then
            Result = 69.0
        End If
        ' Option 9 half-yearly stays at 68.5, as at age 30, while its yearly rate rises 0.1 to
        ' 69.8. Its quarterly and monthly rates here are 67.9 and 67.5.
        If FinalVal.Equals("31IH") Then
            Result = 68.5
        End If
        If FinalVal.Equals("31HQ") Then
            Result = 69.0
        End If
        If FinalVal.Equals("31EH") Then
            Result = 70.3
        End If
        If FinalVal.Equals("31EM") Then
            Result = 69.2
        End If
        If FinalVal.Equals("31EQ") Then
            Result = 69.7
        End If
        If FinalVal.Equals("31GY") Then
            Result = 52.8
        End If
        If FinalVal.Equals("31DQ") Then
            Result = 69.8
        End If
        If FinalVal.Equals("31BH") Then
            Result = 70.7
        End If
        If FinalVal.Equals("31JQ") Then
            Result = 66.8
        End If
        If FinalVal.Equals("31CM") Then
            Result = 69.5
        End If
        If FinalVal.Equals("31FH") Then
            Result = 67.6
        End If
        If FinalVal.Equals("31JM") Then
            Result = 66.3
        End If
        If FinalVal.Equals("31HM") Then
            Result = 68.6
        End If
        If FinalVal.Equals("31BY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("31AM") Then
            Result = 69.6
        End If
        If FinalVal.Equals("31GH") Then
            Result = 52.0
        End If
        If FinalVal.Equals("31JH") Then
            Result = 67.4
        End If
        If FinalVal.Equals("31EY") Then
            Result = 71.7
        End If
        ' Age 32 block, 40 entries. "32AY" gives 72.4, 0.3 above age 31, and "32AM" gives 69.9.
        ' Option 7 gives 53.0 yearly and 51.7 monthly. Option 10 gives 68.7 yearly and 66.4
        ' monthly, barely moving between ages.
        If FinalVal.Equals("32CM") Then
            Result = 69.7
        End If
        If FinalVal.Equals("32IY") Then
            Result = 70.0
        End If
        If FinalVal.Equals("32JY") Then
            Result = 68.7
        End If
        If FinalVal.Equals("32AM") Then
            Result = 69.9
        End If
        If FinalVal.Equals("32GY") Then
            Result = 53.0
        End If
        If FinalVal.Equals("32FM") Then
            Result = 66.6
        End If
        If FinalVal.Equals("32EQ") Then
            Result = 69.9
        End If
        If FinalVal.Equals("32JQ") Then
            Result = 66.8
        End If
        If FinalVal.Equals("32DH") Then
            Result = 70.7
        End If
        If FinalVal.Equals("32GM") Then
            Result = 51.7
        End If
        ' "32BQ" and "32AQ" both give 70.3. The quarterly rates for options 1 to 5 at this age are
        ' 70.3, 70.3, 70.2, 70.0 and 69.9.
        If FinalVal.Equals("32BQ") Then
            Result = 70.3
        End If
        If FinalVal.Equals("32BH") Then
            Result = 70.9
        End If
        If FinalVal.Equals("32EY") Then
            Result = 71.9
        End If
        If FinalVal.Equals("32IQ") Then
            Result = 68.0
        End If
        ' Option 9 at age 32 has the set 70.0, 68.7, 68.0 and 67.6. This is the first age where
        ' its yearly rate reaches 70.
        If FinalVal.Equals("32IH") Then
            Result = 68.7
        End If
        If FinalVal.Equals("32HQ") Then
            Result = 69.1
        End If
        If FinalVal.Equals("32EH") Then
            Result = 70.5
        End If
        If FinalVal.Equals("32JH") Then
            Result = 67.4
        End If
        If FinalVal.Equals("32DM") Then
            Result = 69.6
        End If
        If FinalVal.Equals("32DQ") Then
            Result = 70.0
        End If
        If FinalVal.Equals("32GH") Then
            Result = 52.3
        End If
        If FinalVal.Equals("32FY") Then
            Result = 69.0
        End If
        If FinalVal.Equals("32GQ") Then
            Result = 51.9
        End If
        If FinalVal.Equals("32HM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("32DY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("32AH") Then
            Result = 71.0
        End If
        If FinalVal.Equals("32CH") Then
            Result = 70.8
        End If
        If FinalVal.Equals("32BY") Then
            Result = 72.3
        End If
        If FinalVal.Equals("32FH") Then
            Result = 67.7
        End If
        If FinalVal.Equals("32BM") Then
            Result = 69.8
        End If
        If FinalVal.Equals("32AY") Then
            Result = 72.4
        End If
        If FinalVal.Equals("32EM") Then
            Result = 69.4
        End If
        ' Option 6 quarterly is 67.0 for the third age in a row. Its yearly rate also repeats age
        ' 31's 69.0, while FH edges up to 67.7.
        If FinalVal.Equals("32FQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("32CY") Then
            Result = 72.2
        End If
        If FinalVal.Equals("32HY") Then
            Result = 71.2
        End If
        If FinalVal.Equals("32AQ") Then
            Result = 70.3
        End If
        If FinalVal.Equals("32IM") Then
            Result = 67.6
        End If
        If FinalVal.Equals("32JM") Then
            Result = 66.4
        End If
        If FinalVal.Equals("32HH") Then
            Result = 69.8
        End If
        If FinalVal.Equals("32CQ") Then
            Result = 70.2
        End If
        ' Age 33 block, 40 entries. A=33, PT=1 and PM="Y" give 72.6, and PM="M" gives 70.1. Option
        ' 7 gives 53.3 yearly and 52.0 monthly. Option 10 stays at 68.7 yearly and 66.4 monthly,
        ' the same as at age 32.
        If FinalVal.Equals("33IY") Then
            Result = 70.1
        End If
        If FinalVal.Equals("33CQ") Then
            Result = 70.4
        End If
        If FinalVal.Equals("33BM") Then
            Result = 70.1
        End If
        If FinalVal.Equals("33GH") Then
            Result = 52.6
        End If
        If FinalVal.Equals("33EQ") Then
            Result = 70.1
        End If
        If FinalVal.Equals("33GM") Then
            Result = 52.0
        End If
        If FinalVal.Equals("33EH") Then
            Result = 70.8
        End If
        If FinalVal.Equals("33DH") Then
            Result = 70.9
        End If
        If FinalVal.Equals("33GQ") Then
            Result = 52.2
        End If
        ' Option 8 at age 33 has the set 71.3 yearly, 70.0 half-yearly, 69.3 quarterly and 68.9
        ' monthly. Its half-yearly rate reaches 70 here for the first time.
        If FinalVal.Equals("33HQ") Then
            Result = 69.3
        End If
        If FinalVal.Equals("33HH") Then
            Result = 70.0
        End If
        If FinalVal.Equals("33AQ") Then
            Result = 70.6
        End If
        ' "33BY" and "33AY" both give 72.6, and "33BH" and "33AH" both give 71.2. Options 1 and 2
        ' match on Y and H at this age but differ on Q, 70.6 against 70.5.
        If FinalVal.Equals("33BY") Then
            Result = 72.6
        End If
        If FinalVal.Equals("33AY") Then
            Result = 72.6
        End If
        If FinalVal.Equals("33JM") Then
            Result = 66.4
        End If
        If FinalVal.Equals("33IQ") Then
            Result = 68.1
        End If
        If FinalVal.Equals("33EY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("33CY") Then
            Result = 72.5
        End If
        If FinalVal.Equals("33IH") Then
            Result = 68.8
        End If
        If FinalVal.Equals("33IM") Then
            Result = 67.7
        End If
        If FinalVal.Equals("33FH") Then
            Result = 67.7
        End If
        If FinalVal.Equals("33DQ") Then
            Result = 70.3
        End If
        If FinalVal.Equals("33BH") Then
            Result = 71.2
        End If
        If FinalVal.Equals("33FY") Then
            Result = 69.0
        End If
        If FinalVal.Equals("33CH") Then
            Result = 71.1
        End If
        If FinalVal.Equals("33HM") Then
            Result = 68.9
        End If
        If FinalVal.Equals("33DY") Then
            Result = 72.3
        End If
        If FinalVal.Equals("33EM") Then
            Result = 69.7
        End If
        If FinalVal.Equals("33FM") Then
            Result = 66.6
        End If
        If FinalVal.Equals("33JQ") Then
            Result = 66.8
        End If
        If FinalVal.Equals("33DM") Then
            Result = 69.8
        End If
        If FinalVal.Equals("33AH") Then
            Result = 71.2
        End If
        If FinalVal.Equals("33AM") Then
            Result = 70.1
        End If
        If FinalVal.Equals("33BQ") Then
            Result = 70.5
        End If
        If FinalVal.Equals("33CM") Then
            Result = 70.0
        End If
        If FinalVal.Equals("33HY") Then
            Result = 71.3
        End If
        If FinalVal.Equals("33GY") Then
            Result = 53.3
        End If
        If FinalVal.Equals("33JH") Then
            Result = 67.4
        End If
        If FinalVal.Equals("33JY") Then
            Result = 68.7
        End If
        ' This is the last entry for age 33. FQ is 67.0 at each of ages 30 to 33, so a change to
        ' option 6 quarterly rates at young ages would touch four identical literals.
        If FinalVal.Equals("33FQ") Then
            Result = 67.0
        End If
        ' Age 34 block, 40 entries. "34AY" gives 72.9, 0.3 above age 33, and "34AM" gives 70.4.
        ' Option 7 gives 53.7 yearly and 52.3 monthly. Option 10 gives 68.7 yearly and 66.4
        ' monthly.
        If FinalVal.Equals("34EH") Then
            Result = 71.0
        End If
        If FinalVal.Equals("34GQ") Then
            Result = 52.5
        End If
        If FinalVal.Equals("34HM") Then
            Result = 69.1
        End If
        ' At age 34, options 1 and 2 coincide on three modes: AY and BY are both 72.9, AH and BH
        ' both 71.5, and AQ and BQ both 70.8. Only monthly differs, 70.4 against 70.3. HY also
        ' equals 71.5.
        If FinalVal.Equals("34BH") Then
            Result = 71.5
        End If
        If FinalVal.Equals("34DQ") Then
            Result = 70.5
        End If
        If FinalVal.Equals("34GM") Then
            Result = 52.3
        End If
        If FinalVal.Equals("34IM") Then
            Result = 67.8
        End If
        If FinalVal.Equals("34AM") Then
            Result = 70.4
        End If
        If FinalVal.Equals("34CQ") Then
            Result = 70.7
        End If
        ' Option 9 at age 34 has the set 70.2, 68.9, 68.3 and 67.8 for Y, H, Q and M.
        If FinalVal.Equals("34IQ") Then
            Result = 68.3
        End If
        If FinalVal.Equals("34DM") Then
            Result = 70.1
        End If
        If FinalVal.Equals("34BQ") Then
            Result = 70.8
        End If
        If FinalVal.Equals("34IY") Then
            Result = 70.2
        End If
        If FinalVal.Equals("34HY") Then
            Result = 71.5
        End If
        If FinalVal.Equals("34JY") Then
            Result = 68.7
        End If
        If FinalVal.Equals("34HH") Then
            Result = 70.2
        End If
        If FinalVal.Equals("34EY") Then
            Result = 72.3
        End If
        If FinalVal.Equals("34HQ") Then
            Result = 69.5
        End If
        If FinalVal.Equals("34CH") Then
            Result = 71.3
        End If
        If FinalVal.Equals("34JQ") Then
            Result = 66.8
        End If
        If FinalVal.Equals("34GY") Then
            Result = 53.7
        End If
        If FinalVal.Equals("34AH") Then
            Result = 71.5
        End If
        If FinalVal.Equals("34FM") Then
            Result = 66.6
        End If
        If FinalVal.Equals("34CM") Then
            Result = 70.2
        End If
        If FinalVal.Equals("34DH") Then
            Result = 71.2
        End If
        If FinalVal.Equals("34EQ") Then
            Result = 70.3
        End If
        If FinalVal.Equals("34FY") Then
            Result = 69.1
        End If
        If FinalVal.Equals("34FH") Then
            Result = 67.7
        End If
        If FinalVal.Equals("34AY") Then
            Result = 72.9
        End If
        If FinalVal.Equals("34BM") Then
            Result = 70.3
        End If
        If FinalVal.Equals("34JH") Then
            Result = 67.4
        End If
        ' Option 6 quarterly moves for the first time, from 67.0 to 67.1. Its monthly rate, 66.6,
        ' is unchanged from age 33.
        If FinalVal.Equals("34FQ") Then
            Result = 67.1
        End If
        If FinalVal.Equals("34CY") Then
            Result = 72.7
        End If
        If FinalVal.Equals("34GH") Then
            Result = 52.9
        End If
        If FinalVal.Equals("34JM") Then
            Result = 66.4
        End If
        If FinalVal.Equals("34EM") Then
            Result = 69.9
        End If
        If FinalVal.Equals("34IH") Then
            Result = 68.9
        End If
        If FinalVal.Equals("34BY") Then
            Result = 72.9
        End If
        If FinalVal.Equals("34DY") Then
            Result = 72.5
        End If
        If FinalVal.Equals("34AQ") Then
            Result = 70.8
        End If
        ' Age 35 block, 40 entries. "35AY" gives 73.2 and "35AM" gives 70.6. Option 7 gives 54.0
        ' yearly and 52.6 monthly. Option 10 gives 68.7 yearly and 66.4 monthly, so for that
        ' option ages 32 to 35 return the same yearly and monthly rates.
        If FinalVal.Equals("35FM") Then
            Result = 66.7
        End If
        If FinalVal.Equals("35BQ") Then
            Result = 71.1
        End If
        If FinalVal.Equals("35JM") Then
            Result = 66.4
        End If
        If FinalVal.Equals("35DM") Then
            Result = 70.3
        End If
        If FinalVal.Equals("35IH") Then
            Result = 69.0
        End If
        If FinalVal.Equals("35IQ") Then
            Result = 68.4
        End If
        If FinalVal.Equals("35CQ") Then
            Result = 70.9
        End If
        If FinalVal.Equals("35AM") Then
            Result = 70.6
        End If
        If FinalVal.Equals("35JQ") Then
            Result = 66.8
        End If
        If FinalVal.Equals("35EM") Then
            Result = 70.1
        End If
        If FinalVal.Equals("35DQ") Then
            Result = 70.8
        End If
        If FinalVal.Equals("35HY") Then
            Result = 71.7
        End If
        If FinalVal.Equals("35AQ") Then
            Result = 71.1
        End If
        If FinalVal.Equals("35CY") Then
            Result = 73.0
        End If
        If FinalVal.Equals("35IY") Then
            Result = 70.3
        End If
        ' "35BY" and "35AY" both give 73.2. BQ and AQ are both 71.1, and BM and AM both 70.6. Only
        ' half-yearly separates the two options here, 71.7 against 71.8.
        If FinalVal.Equals("35BY") Then
            Result = 73.2
        End If
        ' Option 10 half-yearly moves from 67.4, held for ages 30 to 34, up to 67.5. JQ and JM
        ' stay at 66.8 and 66.4.
        If FinalVal.Equals("35JH") Then
            Result = 67.5
        End If
        If FinalVal.Equals("35IM") Then
            Result = 68.0
        End If
        If FinalVal.Equals("35HQ") Then
            Result = 69.7
        End If
        If FinalVal.Equals("35FH") Then
            Result = 67.8
        End If
        If FinalVal.Equals("35EY") Then
            Result = 72.6
        End If
        If FinalVal.Equals("35FQ") Then
            Result = 67.1
        End If
        If FinalVal.Equals("35HH") Then
            Result = 70.4
        End If
        If FinalVal.Equals("35CH") Then
            Result = 71.6
        End If
        If FinalVal.Equals("35CM") Then
            Result = 70.5
        End If
        If FinalVal.Equals("35JY") Then
            Result = 68.7
        End If
        If FinalVal.Equals("35GM") Then
            Result = 52.6
        End If
        If FinalVal.Equals("35DY") Then
            Result = 72.8
        End If
        If FinalVal.Equals("35FY") Then
            Result = 69.1
        End If
        If FinalVal.Equals("35DH") Then
            Result = 71.4
        End If
        If FinalVal.Equals("35AH") Then
            Result = 71.8
        End If
        ' Option 7 at age 35 has the set 54.0 yearly, 53.2 half-yearly, 52.8 quarterly and 52.6
        ' monthly.
        If FinalVal.Equals("35GH") Then
            Result = 53.2
        End If
        If FinalVal.Equals("35EQ") Then
            Result = 70.5
        End If
        If FinalVal.Equals("35BM") Then
            Result = 70.6
        End If
        If FinalVal.Equals("35GQ") Then
            Result = 52.8
        End If
        If FinalVal.Equals("35BH") Then
            Result = 71.7
        End If
        If FinalVal.Equals("35HM") Then
            Result = 69.3
        End If
        If FinalVal.Equals("35EH") Then
            Result = 71.2
        End If
        If FinalVal.Equals("35AY") Then
            Result = 73.2
        End If
        If FinalVal.Equals("35GY") Then
            Result = 54.0
        End If
        ' Age 36 block, 40 entries. A=36, PT=1 and PM="Y" give 73.5, 0.3 above age 35, and the
        ' monthly key "36AM" gives 70.9. Option 7 gives 54.4 yearly and 52.9 monthly. Option 10
        ' gives 68.8 yearly and 66.4 monthly.
        If FinalVal.Equals("36AY") Then
            Result = 73.5
        End If
        ' Option 4 at age 36 has the set 73.1, 71.7, 71.0 and 70.6 for Y, H, Q and M.
        If FinalVal.Equals("36DY") Then
            Result = 73.1
        End If
        If FinalVal.Equals("36JH") Then
            Result = 67.5
        End If
        If FinalVal.Equals("36AH") Then
            Result = 72.1
        End If
        If FinalVal.Equals("36CY") Then
            Result = 73.3
        End If
        ' Option 5 at age 36 has the set 72.9, 71.5, 70.8 and 70.4. Its yearly rate is 0.6 below
        ' option 1's 73.5.
        If FinalVal.Equals("36EY") Then
            Result = 72.9
        End If
        If FinalVal.Equals("36FH") Then
            Result = 67.8
        End If
        If FinalVal.Equals("36IH") Then
            Result = 69.2
        End If
        If FinalVal.Equals("36FQ") Then
            Result = 67.1
        End If
        If FinalVal.Equals("36IM") Then
            Result = 68.1
        End If
        If FinalVal.Equals("36AQ") Then
            Result = 71.4
        End If
        If FinalVal.Equals("36GH") Then
            Result = 53.6
        End If
        If FinalVal.Equals("36HH") Then
            Result = 70.6
        End If
        If FinalVal.Equals("36EM") Then
            Result = 70.4
        End If
        If FinalVal.Equals("36EH") Then
            Result = 71.5
        End If
        If FinalVal.Equals("36JM") Then
            Result = 66.4
        End If
        If FinalVal.Equals("36BH") Then
            Result = 72.0
        End If
        If FinalVal.Equals("36HM") Then
            Result = 69.5
        End If
        If FinalVal.Equals("36IY") Then
            Result = 70.5
        End If
        If FinalVal.Equals("36GQ") Then
            Result = 53.2
        End If
        If FinalVal.Equals("36FY") Then
            Result = 69.1
        End If
        If FinalVal.Equals("36JQ") Then
            Result = 66.9
        End If
        If FinalVal.Equals("36HQ") Then
            Result = 69.9
        End If
        If FinalVal.Equals("36GY") Then
            Result = 54.4
        End If
        If FinalVal.Equals("36AM") Then
            Result = 70.9
        End If
        ' Options 1 and 2 tie again at age 36. BY and AY are both 73.5, BQ and AQ both 71.4, and
        ' BM and AM both 70.9. BH is 72.0 against AH 72.1.
        If FinalVal.Equals("36BY") Then
            Result = 73.5
        End If
        If FinalVal.Equals("36CQ") Then
            Result = 71.2
        End If
        If FinalVal.Equals("36JY") Then
            Result = 68.8
        End If
        If FinalVal.Equals("36DM") Then
            Result = 70.6
        End If
        If FinalVal.Equals("36DQ") Then
            Result = 71.0
        End If
        If FinalVal.Equals("36IQ") Then
            Result = 68.5
        End If
        If FinalVal.Equals("36BQ") Then
            Result = 71.4
        End If
        If FinalVal.Equals("36BM") Then
            Result = 70.9
        End If
        If FinalVal.Equals("36GM") Then
            Result = 52.9
        End If
        If FinalVal.Equals("36FM") Then
            Result = 66.7
        End If
        If FinalVal.Equals("36CM") Then
            Result = 70.8
        End If
        If FinalVal.Equals("36CH") Then
            Result = 71.9
        End If
        If FinalVal.Equals("36DH") Then
            Result = 71.7
        End If
        If FinalVal.Equals("36EQ") Then
            Result = 70.8
        End If
        ' "36HY" gives 72.0, the same value as "36BH". Option 8 at age 36 has the set 72.0, 70.6,
        ' 69.9 and 69.5.
        If FinalVal.Equals("36HY") Then
            Result = 72.0
        End If
        ' Age 37 block, 40 entries. "37AY" gives 73.9, a step of 0.4 from age 36, and "37AM" gives
        ' 71.3. Option 7 gives 54.8 yearly and 53.3 monthly. Option 10 gives 68.8 yearly and 66.5
        ' monthly.
        If FinalVal.Equals("37HQ") Then
            Result = 70.2
        End If
        If FinalVal.Equals("37IQ") Then
            Result = 68.7
        End If
        If FinalVal.Equals("37IH") Then
            Result = 69.3
        End If
        If FinalVal.Equals("37AH") Then
            Result = 72.4
        End If
        If FinalVal.Equals("37DQ") Then
            Result = 71.3
        End If
        If FinalVal.Equals("37EM") Then
            Result = 70.6
        End If
        If FinalVal.Equals("37CM") Then
            Result = 71.1
        End If
        If FinalVal.Equals("37FY") Then
            Result = 69.2
        End If
        If FinalVal.Equals("37FH") Then
            Result = 67.8
        End If
        If FinalVal.Equals("37DY") Then
            Result = 73.4
        End If
        If FinalVal.Equals("37HM") Then
            Result = 69.7
        End If
        ' Option 6 at age 37 has the set 69.2, 67.8, 67.2 and 66.7. FH and FM are unchanged from
        ' age 36.
        If FinalVal.Equals("37FQ") Then
            Result = 67.2
        End If
        If FinalVal.Equals("37FM") Then
            Result = 66.7
        End If
        If FinalVal.Equals("37EQ") Then
            Result = 71.1
        End If
        If FinalVal.Equals("37GY") Then
            Result = 54.8
        End If
        If FinalVal.Equals("37JY") Then
            Result = 68.8
        End If
        If FinalVal.Equals("37GM") Then
            Result = 53.3
        End If
        If FinalVal.Equals("37AM") Then
            Result = 71.3
        End If
        If FinalVal.Equals("37JH") Then
            Result = 67.5
        End If
        If FinalVal.Equals("37CQ") Then
            Result = 71.5
        End If
        If FinalVal.Equals("37AY") Then
            Result = 73.9
        End If
        If FinalVal.Equals("37GQ") Then
            Result = 53.6
        End If
        If FinalVal.Equals("37DH") Then
            Result = 72.0
        End If
        If FinalVal.Equals("37IY") Then
            Result = 70.6
        End If
        ' Option 7 half-yearly reaches 54.0 at age 37, with quarterly at 53.6. Both gain 0.4 over
        ' age 36.
        If FinalVal.Equals("37GH") Then
            Result = 54.0
        End If
        If FinalVal.Equals("37EH") Then
            Result = 71.7
        End If
        If FinalVal.Equals("37BM") Then
            Result = 71.2
        End If
        If FinalVal.Equals("37DM") Then
            Result = 70.9
        End If
        If FinalVal.Equals("37BQ") Then
            Result = 71.7
        End If
        If FinalVal.Equals("37JM") Then
            Result = 66.5
        End If
        If FinalVal.Equals("37HH") Then
            Result = 70.8
        End If
        If FinalVal.Equals("37AQ") Then
            Result = 71.7
        End If
        If FinalVal.Equals("37CH") Then
            Result = 72.2
        End If
        ' "37BY" is 73.8, 0.1 below AY 73.9. AH and BH are both 72.4, and AQ and BQ are both 71.7.
        If FinalVal.Equals("37BY") Then
            Result = 73.8
        End If
        If FinalVal.Equals("37HY") Then
            Result = 72.2
        End If
        If FinalVal.Equals("37BH") Then
            Result = 72.4
        End If
        If FinalVal.Equals("37IM") Then
            Result = 68.2
        End If
        If FinalVal.Equals("37JQ") Then
            Result = 66.9
        End If
        If FinalVal.Equals("37CY") Then
            Result = 73.6
        End If
        If FinalVal.Equals("37EY") Then
            Result = 73.1
        End If
        ' Age 38 block, 40 entries. "38AY" gives 74.3 and "38AM" gives 71.6. Option 7 gives 55.2
        ' yearly and 53.7 monthly. Option 10 gives 68.8 yearly and 66.5 monthly.
        If FinalVal.Equals("38DM") Then
            Result = 71.2
        End If
        ' Option 8 monthly reaches 70.0 here. The full set for option 8 at age 38 is 72.5, 71.1,
        ' 70.4 and 70.0.
        If FinalVal.Equals("38HM") Then
            Result = 70.0
        End If
        If FinalVal.Equals("38IY") Then
            Result = 70.8
        End If
        If FinalVal.Equals("38IQ") Then
            Result = 68.8
        End If
        If FinalVal.Equals("38IH") Then
            Result = 69.5
        End If
        ' "38BY" gives 74.2 against AY 74.3, while BM and AM are both 71.6. Option 3 at this age
        ' gives 74.0, 72.6, 71.9 and 71.4.
        If FinalVal.Equals("38BY") Then
            Result = 74.2
        End If
        If FinalVal.Equals("38DQ") Then
            Result = 71.6
        End If
        If FinalVal.Equals("38CH") Then
            Result = 72.6
        End If
        If FinalVal.Equals("38GQ") Then
            Result = 54.0
        End If
        If FinalVal.Equals("38BH") Then
            Result = 72.7
        End If
        If FinalVal.Equals("38EH") Then
            Result = 72.0
        End If
        If FinalVal.Equals("38DH") Then
            Result = 72.3
        End If
        If FinalVal.Equals("38BM") Then
            Result = 71.6
        End If
        If FinalVal.Equals("38GY") Then
            Result = 55.2
        End If
        If FinalVal.Equals("38EQ") Then
            Result = 71.3
        End If
        If FinalVal.Equals("38GM") Then
            Result = 53.7
        End If
        ' Option 10 quarterly and half-yearly are unchanged from age 37, at 66.9 and 67.5. Its
        ' yearly and monthly rates also repeat, at 68.8 and 66.5.
        If FinalVal.Equals("38JQ") Then
            Result = 66.9
        End If
        If FinalVal.Equals("38GH") Then
            Result = 54.4
        End If
        If FinalVal.Equals("38FQ") Then
            Result = 67.2
        End If
        If FinalVal.Equals("38CY") Then
            Result = 74.0
        End If
        If FinalVal.Equals("38AQ") Then
            Result = 72.1
        End If
        If FinalVal.Equals("38JM") Then
            Result = 66.5
        End If
        If FinalVal.Equals("38EM") Then
            Result = 70.9
        End If
        If FinalVal.Equals("38FH") Then
            Result = 67.9
        End If
        If FinalVal.Equals("38FY") Then
            Result = 69.2
        End If
        If FinalVal.Equals("38DY") Then
            Result = 73.7
        End If
        If FinalVal.Equals("38FM") Then
            Result = 66.8
        End If
        If FinalVal.Equals("38AH") Then
            Result = 72.8
        End If
        If FinalVal.Equals("38JH") Then
            Result = 67.5
        End If
        If FinalVal.Equals("38JY") Then
            Result = 68.8
        End If
        If FinalVal.Equals("38EY") Then
            Result = 73.4
        End If
        If FinalVal.Equals("38IM") Then
            Result = 68.4
        End If
        If FinalVal.Equals("38HY") Then
            Result = 72.5
        End If
        If FinalVal.Equals("38HH") Then
            Result = 71.1
        End If
        If FinalVal.Equals("38BQ") Then
            Result = 72.0
        End If
        If FinalVal.Equals("38CQ") Then
            Result = 71.9
        End If
        If FinalVal.Equals("38AM") Then
            Result = 71.6
        End If
        If FinalVal.Equals("38CM") Then
            Result = 71.4
        End If
        If FinalVal.Equals("38HQ") Then
            Result = 70.4
        End If
        If FinalVal.Equals("38AY") Then
            Result = 74.3
        End If

        ' Age 39 block, 40 entries, after one blank line that has no effect on the lookup. "39AY"
        ' gives 74.7, 0.4 above age 38, and "39AM" gives 72.0. Option 7 gives 55.6 yearly and 54.1
        ' monthly. Option 10 gives 68.9 yearly and 66.5 monthly.
        If FinalVal.Equals("39FH") Then
            Result = 67.9
        End If
        If FinalVal.Equals("39EM") Then
            Result = 71.2
        End If
        If FinalVal.Equals("39FM") Then
            Result = 66.8
        End If
        If FinalVal.Equals("39BH") Then
            Result = 73.1
        End If
        If FinalVal.Equals("39BY") Then
            Result = 74.6
        End If
        If FinalVal.Equals("39CY") Then
            Result = 74.4
        End If
        If FinalVal.Equals("39FY") Then
            Result = 69.3
        End If
        If FinalVal.Equals("39FQ") Then
            Result = 67.2
        End If
        If FinalVal.Equals("39EY") Then
            Result = 73.7
        End If
        If FinalVal.Equals("39HH") Then
            Result = 71.4
        End If
        ' Option 9 yearly reaches 71.0 here. Its full set at age 39 is 71.0, 69.7, 69.0 and 68.6.
        If FinalVal.Equals("39IY") Then
            Result = 71.0
        End If
        If FinalVal.Equals("39BQ") Then
            Result = 72.4
        End If
        ' Option 7 at age 39 has the set 55.6, 54.8, 54.4 and 54.1. Each value is about 0.4 above
        ' age 38.
        If FinalVal.Equals("39GM") Then
            Result = 54.1
        End If
        If FinalVal.Equals("39EH") Then
            Result = 72.3
        End If
        If FinalVal.Equals("39GH") Then
            Result = 54.8
        End If
        If FinalVal.Equals("39HQ") Then
            Result = 70.7
        End If
        If FinalVal.Equals("39HM") Then
            Result = 70.2
        End If
        If FinalVal.Equals("39GQ") Then
            Result = 54.4
        End If
        If FinalVal.Equals("39CH") Then
            Result = 72.9
        End If
        If FinalVal.Equals("39BM") Then
            Result = 71.9
        End If
        If FinalVal.Equals("39GY") Then
            Result = 55.6
        End If
        If FinalVal.Equals("39DM") Then
            Result = 71.5
        End If
        If FinalVal.Equals("39EQ") Then
            Result = 71.6
        End If
        If FinalVal.Equals("39HY") Then
            Result = 72.8
        End If
        ' Option 1 at age 39 has the set 74.7 yearly, 73.2 half-yearly, 72.5 quarterly and 72.0
        ' monthly.
        If FinalVal.Equals("39AH") Then
            Result = 73.2
        End If
        If FinalVal.Equals("39CQ") Then
            Result = 72.2
        End If
        If FinalVal.Equals("39JH") Then
            Result = 67.6
        End If
        If FinalVal.Equals("39DQ") Then
            Result = 72.0
        End If
        If FinalVal.Equals("39JQ") Then
            Result = 66.9
        End If
        If FinalVal.Equals("39DY") Then
            Result = 74.1
        End If
        If FinalVal.Equals("39IM") Then
            Result = 68.6
        End If
        If FinalVal.Equals("39IQ") Then
            Result = 69.0
        End If
        If FinalVal.Equals("39JY") Then
            Result = 68.9
        End If
        If FinalVal.Equals("39AQ") Then
            Result = 72.5
        End If
        If FinalVal.Equals("39DH") Then
            Result = 72.7
        End If
        If FinalVal.Equals("39CM") Then
            Result = 71.7
        End If
        If FinalVal.Equals("39JM") Then
            Result = 66.5
        End If
        If FinalVal.Equals("39IH") Then
            Result = 69.7
        End If
        If FinalVal.Equals("39AY") Then
            Result = 74.7
        End If
        If FinalVal.Equals("39AM") Then
            Result = 72.0
        End If
        ' Age 40 block, 40 entries. A=40, PT=1 and PM="Y" give 75.1, and PM="M" gives 72.4. Option
        ' 7 gives 56.1 yearly and 54.6 monthly. Option 10 gives 68.9 yearly and 66.5 monthly.
        If FinalVal.Equals("40EH") Then
            Result = 72.7
        End If
        If FinalVal.Equals("40FY") Then
            Result = 69.3
        End If
        If FinalVal.Equals("40JM") Then
            Result = 66.5
        End If
        If FinalVal.Equals("40GY") Then
            Result = 56.1
        End If
        If FinalVal.Equals("40HY") Then
            Result = 73.1
        End If
        If FinalVal.Equals("40DQ") Then
            Result = 72.3
        End If
        If FinalVal.Equals("40EM") Then
            Result = 71.5
        End If
        If FinalVal.Equals("40EQ") Then
            Result = 72.0
        End If
        If FinalVal.Equals("40BM") Then
            Result = 72.3
        End If
        If FinalVal.Equals("40CQ") Then
            Result = 72.6
        End If
        If FinalVal.Equals("40AM") Then
            Result = 72.4
        End If
        If FinalVal.Equals("40JH") Then
            Result = 67.6
        End If
        If FinalVal.Equals("40IY") Then
            Result = 71.2
        End If
        If FinalVal.Equals("40DH") Then
            Result = 73.0
        End If
        If FinalVal.Equals("40GM") Then
            Result = 54.6
        End If
        If FinalVal.Equals("40DM") Then
            Result = 71.8
        End If
        ' Option 2 yearly reaches 75.0 here. Its full set at age 40 is 75.0, 73.5, 72.8 and 72.3.
        If FinalVal.Equals("40BY") Then
            Result = 75.0
        End If
        If FinalVal.Equals("40IH") Then
            Result = 69.8
        End If
        If FinalVal.Equals("40FQ") Then
            Result = 67.3
        End If
        If FinalVal.Equals("40HQ") Then
            Result = 71.0
        End If
        If FinalVal.Equals("40CM") Then
            Result = 72.1
        End If
        If FinalVal.Equals("40AQ") Then
            Result = 72.9
        End If
        If FinalVal.Equals("40CH") Then
            Result = 73.3
        End If
        If FinalVal.Equals("40BH") Then
            Result = 73.5
        End If
        If FinalVal.Equals("40BQ") Then
            Result = 72.8
        End If
        If FinalVal.Equals("40AH") Then
            Result = 73.6
        End If
        If FinalVal.Equals("40CY") Then
            Result = 74.8
        End If
        If FinalVal.Equals("40DY") Then
            Result = 74.4
        End If
        If FinalVal.Equals("40HH") Then
            Result = 71.7
        End If
        If FinalVal.Equals("40JY") Then
            Result = 68.9
        End If
        If FinalVal.Equals("40GQ") Then
            Result = 54.8
        End If
        If FinalVal.Equals("40IQ") Then
            Result = 69.2
        End If
        ' Option 10 quarterly reaches 67.0 here. Its full set at age 40 is 68.9, 67.6, 67.0 and
        ' 66.5.
        If FinalVal.Equals("40JQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("40AY") Then
            Result = 75.1
        End If
        If FinalVal.Equals("40FM") Then
            Result = 66.8
        End If
        If FinalVal.Equals("40HM") Then
            Result = 70.5
        End If
        ' Option 6 half-yearly reaches 68.0 here. The option's set at age 40 is 69.3, 68.0, 67.3
        ' and 66.8.
        If FinalVal.Equals("40FH") Then
            Result = 68.0
        End If
        If FinalVal.Equals("40EY") Then
            Result = 74.1
        End If
        If FinalVal.Equals("40IM") Then
            Result = 68.8
        End If
        If FinalVal.Equals("40GH") Then
            Result = 55.2
        End If

        ' Age 41 block, 40 entries. "41AY" gives 75.5, 0.4 above age 40, and "41AM" gives 72.8.
        ' Option 7 gives 56.6 yearly and 55.0 monthly. Option 10 gives 68.9 yearly and 66.6
        ' monthly.
        If FinalVal.Equals("41DQ") Then
            Result = 72.7
        End If
        If FinalVal.Equals("41DM") Then
            Result = 72.2
        End If
        If FinalVal.Equals("41JY") Then
            Result = 68.9
        End If
        If FinalVal.Equals("41GM") Then
            Result = 55.0
        End If
        If FinalVal.Equals("41FY") Then
            Result = 69.4
        End If
        ' Option 3 at age 41 has the set 75.2, 73.7, 73.0 and 72.5. Its quarterly rate passes 73
        ' here.
        If FinalVal.Equals("41CQ") Then
            Result = 73.0
        End If
        If FinalVal.Equals("41CM") Then
            Result = 72.5
        End If
        If FinalVal.Equals("41BQ") Then
            Result = 73.2
        End If
        If FinalVal.Equals("41EY") Then
            Result = 74.4
        End If
        If FinalVal.Equals("41IM") Then
            Result = 68.9
        End If
        If FinalVal.Equals("41HM") Then
            Result = 70.8
        End If
        If FinalVal.Equals("41IQ") Then
            Result = 69.4
        End If
        If FinalVal.Equals("41AY") Then
            Result = 75.5
        End If
        If FinalVal.Equals("41HH") Then
            Result = 72.0
        End If
        If FinalVal.Equals("41BH") Then
            Result = 73.9
        End If
        If FinalVal.Equals("41HQ") Then
            Result = 71.3
        End If
        If FinalVal.Equals("41HY") Then
            Result = 73.4
        End If
        If FinalVal.Equals("41JH") Then
            Result = 67.6
        End If
        If FinalVal.Equals("41EQ") Then
            Result = 72.3
        End If
        If FinalVal.Equals("41JM") Then
            Result = 66.6
        End If
        If FinalVal.Equals("41FH") Then
            Result = 68.0
        End If
        If FinalVal.Equals("41FM") Then
            Result = 66.9
        End If
        If FinalVal.Equals("41JQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("41EM") Then
            Result = 71.8
        End If
        If FinalVal.Equals("41BM") Then
            Result = 72.7
        End If
        If FinalVal.Equals("41AH") Then
            Result = 74.0
        End If
        If FinalVal.Equals("41BY") Then
            Result = 75.4
        End If
        If FinalVal.Equals("41DY") Then
            Result = 74.8
        End If
        If FinalVal.Equals("41CY") Then
            Result = 75.2
        End If
        If FinalVal.Equals("41GY") Then
            Result = 56.6
        End If
        If FinalVal.Equals("41IY") Then
            Result = 71.4
        End If
        If FinalVal.Equals("41EH") Then
            Result = 73.0
        End If
        If FinalVal.Equals("41GH") Then
            Result = 55.7
        End If
        ' Option 9 half-yearly reaches 70.0 here. The option's set at age 41 is 71.4, 70.0, 69.4
        ' and 68.9.
        If FinalVal.Equals("41IH") Then
            Result = 70.0
        End If
        If FinalVal.Equals("41CH") Then
            Result = 73.7
        End If
        If FinalVal.Equals("41AQ") Then
            Result = 73.3
        End If
        If FinalVal.Equals("41AM") Then
            Result = 72.8
        End If
        If FinalVal.Equals("41DH") Then
            Result = 73.4
        End If
        ' Option 6 quarterly and half-yearly are unchanged from age 40, at 67.3 and 68.0. Its
        ' yearly rate rises to 69.4 and its monthly rate to 66.9.
        If FinalVal.Equals("41FQ") Then
            Result = 67.3
        End If
        If FinalVal.Equals("41GQ") Then
            Result = 55.3
        End If

        ' Age 42 block, 40 entries. "42AY" gives 76.0, a step of 0.5, and "42AM" gives 73.3.
        ' Option 7 gives 57.1 yearly and 55.5 monthly. Option 10 gives 69.0 yearly and 66.6
        ' monthly.
        If FinalVal.Equals("42HQ") Then
            Result = 71.6
        End If
        If FinalVal.Equals("42EQ") Then
            Result = 72.6
        End If
        If FinalVal.Equals("42FM") Then
            Result = 66.9
        End If
        ' Option 1 at age 42 has the set 76.0, 74.5, 73.8 and 73.3. Its yearly-to-monthly spread
        ' has widened to 2.7.
        If FinalVal.Equals("42AQ") Then
            Result = 73.8
        End If
        If FinalVal.Equals("42CH") Then
            Result = 74.1
        End If
        If FinalVal.Equals("42JQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("42CY") Then
            Result = 75.6
        End If
        If FinalVal.Equals("42BH") Then
            Result = 74.4
        End If
        If FinalVal.Equals("42HH") Then
            Result = 72.3
        End If
        If FinalVal.Equals("42FQ") Then
            Result = 67.4
        End If
        If FinalVal.Equals("42AM") Then
            Result = 73.3
        End If
        If FinalVal.Equals("42GQ") Then
            Result = 55.8
        End If
        If FinalVal.Equals("42EM") Then
            Result = 72.2
        End If
        ' Option 10 yearly reaches 69.0 here. Its quarterly and monthly rates, 67.0 and 66.6, are
        ' unchanged from age 41.
        If FinalVal.Equals("42JY") Then
            Result = 69.0
        End If
        If FinalVal.Equals("42FY") Then
            Result = 69.5
        End If
        If FinalVal.Equals("42EH") Then
            Result = 73.3
        End If
        If FinalVal.Equals("42FH") Then
            Result = 68.1
        End If
        If FinalVal.Equals("42GH") Then
            Result = 56.2
        End If
        If FinalVal.Equals("42DH") Then
            Result = 73.8
        End If
        If FinalVal.Equals("42HY") Then
            Result = 73.8
        End If
        If FinalVal.Equals("42JH") Then
            Result = 67.7
        End If
        If FinalVal.Equals("42IM") Then
            Result = 69.2
        End If
        If FinalVal.Equals("42AH") Then
            Result = 74.5
        End If
        If FinalVal.Equals("42CQ") Then
            Result = 73.4
        End If
        If FinalVal.Equals("42CM") Then
            Result = 72.9
        End If
        If FinalVal.Equals("42GY") Then
            Result = 57.1
        End If
        If FinalVal.Equals("42BQ") Then
            Result = 73.7
        End If
        If FinalVal.Equals("42JM") Then
            Result = 66.6
        End If
        ' Option 5 at age 42 has the set 74.8, 73.3, 72.6 and 72.2 for Y, H, Q and M.
        If FinalVal.Equals("42EY") Then
            Result = 74.8
        End If
        If FinalVal.Equals("42BM") Then
            Result = 73.2
        End If
        If FinalVal.Equals("42GM") Then
            Result = 55.5
        End If
        If FinalVal.Equals("42IQ") Then
            Result = 69.6
        End If
        If FinalVal.Equals("42DQ") Then
            Result = 73.1
        End If
        If FinalVal.Equals("42BY") Then
            Result = 75.9
        End If
        If FinalVal.Equals("42IH") Then
            Result = 70.3
        End If
        If FinalVal.Equals("42IY") Then
            Result = 71.6
        End If
        If FinalVal.Equals("42DY") Then
            Result = 75.2
        End If
        If FinalVal.Equals("42DM") Then
            Result = 72.6
        End If
        If FinalVal.Equals("42AY") Then
            Result = 76.0
        End If
        If FinalVal.Equals("42HM") Then
            Result = 71.2
        End If

        ' Age 43 block, 40 entries. "43AY" gives 76.6, 0.6 above age 42, and "43AM" gives 73.8.
        ' Option 7 gives 57.7 yearly and 56.1 monthly. Option 10 gives 69.0 yearly and 66.6
        ' monthly.
        If FinalVal.Equals("43HY") Then
            Result = 74.1
        End If
        ' "43DM" and "43EQ" both give 73.0. Option 4 at age 43 has the set 75.7, 74.2, 73.5 and
        ' 73.0.
        If FinalVal.Equals("43DM") Then
            Result = 73.0
        End If
        If FinalVal.Equals("43BQ") Then
            Result = 74.1
        End If
        If FinalVal.Equals("43HQ") Then
            Result = 72.0
        End If
        If FinalVal.Equals("43EQ") Then
            Result = 73.0
        End If
        If FinalVal.Equals("43EH") Then
            Result = 73.7
        End If
        If FinalVal.Equals("43JH") Then
            Result = 67.7
        End If
        If FinalVal.Equals("43CY") Then
            Result = 76.1
        End If
        If FinalVal.Equals("43DQ") Then
            Result = 73.5
        End If
        If FinalVal.Equals("43AM") Then
            Result = 73.8
        End If
        If FinalVal.Equals("43CM") Then
            Result = 73.4
        End If
        If FinalVal.Equals("43FH") Then
            Result = 68.1
        End If
        If FinalVal.Equals("43IY") Then
            Result = 71.9
        End If
        If FinalVal.Equals("43BH") Then
            Result = 74.9
        End If
        If FinalVal.Equals("43GH") Then
            Result = 56.8
        End If
        ' Option 6 monthly reaches 67.0. The option's other three rates, 69.5, 68.1 and 67.4, are
        ' unchanged from age 42.
        If FinalVal.Equals("43FM") Then
            Result = 67.0
        End If
        If FinalVal.Equals("43EM") Then
            Result = 72.5
        End If
        If FinalVal.Equals("43CH") Then
            Result = 74.6
        End If
        If FinalVal.Equals("43DH") Then
            Result = 74.2
        End If
        If FinalVal.Equals("43JY") Then
            Result = 69.0
        End If
        If FinalVal.Equals("43IQ") Then
            Result = 69.8
        End If
        If FinalVal.Equals("43AQ") Then
            Result = 74.2
        End If
        If FinalVal.Equals("43BM") Then
            Result = 73.7
        End If
        If FinalVal.Equals("43HM") Then
            Result = 71.5
        End If
        If FinalVal.Equals("43FY") Then
            Result = 69.5
        End If
        If FinalVal.Equals("43AY") Then
            Result = 76.6
        End If
        If FinalVal.Equals("43GY") Then
            Result = 57.7
        End If
        If FinalVal.Equals("43EY") Then
            Result = 75.2
        End If
        If FinalVal.Equals("43JM") Then
            Result = 66.6
        End If
        If FinalVal.Equals("43GM") Then
            Result = 56.1
        End If
        If FinalVal.Equals("43JQ") Then
            Result = 67.0
        End If
        If FinalVal.Equals("43DY") Then
            Result = 75.7
        End If
        If FinalVal.Equals("43CQ") Then
            Result = 73.9
        End If
        If FinalVal.Equals("43IM") Then
            Result = 69.4
        End If
        If FinalVal.Equals("43GQ") Then
            Result = 56.4
        End If
        If FinalVal.Equals("43IH") Then
            Result = 70.5
        End If
        If FinalVal.Equals("43HH") Then
            Result = 72.7
        End If
        If FinalVal.Equals("43FQ") Then
            Result = 67.4
        End If
        ' Option 2 at age 43 has the set 76.4, 74.9, 74.1 and 73.7. Its yearly rate is 0.2 below
        ' option 1's 76.6.
        If FinalVal.Equals("43BY") Then
            Result = 76.4
        End If
        If FinalVal.Equals("43AH") Then
            Result = 75.0
        End If

        ' Age 44 block, 40 entries. A=44, PT=1 and PM="Y" give 77.1, and PM="M" gives 74.3. Option
        ' 7 gives 58.3 yearly and 56.6 monthly. Option 10 gives 69.0 yearly and 66.7 monthly.
        If FinalVal.Equals("44FH") Then
            Result = 68.2
        End If
        ' Option 3 at age 44 has the set 76.6, 75.1, 74.4 and 73.9 for Y, H, Q and M.
        If FinalVal.Equals("44CQ") Then
            Result = 74.4
        End If
        If FinalVal.Equals("44HM") Then
            Result = 71.9
        End If
        If FinalVal.Equals("44IM") Then
            Result = 69.6
        End If
        If FinalVal.Equals("44BQ") Then
            Result = 74.7
        End If
        If FinalVal.Equals("44AQ") Then
            Result = 74.8
        End If
        If FinalVal.Equals("44EM") Then
            Result = 72.9
        End If
        If FinalVal.Equals("44EY") Then
            Result = 75.6
        End If
        If FinalVal.Equals("44DY") Then
            Result = 76.1
        End If
        If FinalVal.Equals("44CH") Then
            Result = 75.1
        End If
        If FinalVal.Equals("44EH") Then
            Result = 74.1
        End If
        ' Option 9 quarterly passes 70 here. The option's set at age 44 is 72.1, 70.7, 70.1 and
        ' 69.6.
        If FinalVal.Equals("44IQ") Then
            Result = 70.1
        End If
        If FinalVal.Equals("44HH") Then
            Result = 73.1
        End If
        If FinalVal.Equals("44GQ") Then
            Result = 56.9
        End If
        If FinalVal.Equals("44DH") Then
            Result = 74.6
        End If
        If FinalVal.Equals("44CY") Then
            Result = 76.6
        End If
        If FinalVal.Equals("44FM") Then
            Result = 67.0
        End If
        If FinalVal.Equals("44IY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("44IH") Then
            Result = 70.7
        End If
        If FinalVal.Equals("44FQ") Then
            Result = 67.5
        End If
        If FinalVal.Equals("44GM") Then
            Result = 56.6
        End If
        If FinalVal.Equals("44DM") Then
            Result = 73.4
        End If
        ' Option 7 at age 44 has 57.4 half-yearly and 56.9 quarterly, each 0.6 or 0.5 above age
        ' 43.
        If FinalVal.Equals("44GH") Then
            Result = 57.4
        End If
        If FinalVal.Equals("44JM") Then
            Result = 66.7
        End If
        If FinalVal.Equals("44EQ") Then
            Result = 73.4
        End If
        If FinalVal.Equals("44CM") Then
            Result = 73.9
        End If
        If FinalVal.Equals("44AH") Then
            Result = 75.5
        End If
        If FinalVal.Equals("44HQ") Then
            Result = 72.3
        End If
        If FinalVal.Equals("44BM") Then
            Result = 74.2
        End If
        If FinalVal.Equals("44JH") Then
            Result = 67.7
        End If
        If FinalVal.Equals("44DQ") Then
            Result = 73.9
        End If
        If FinalVal.Equals("44AM") Then
            Result = 74.3
        End If
        If FinalVal.Equals("44AY") Then
            Result = 77.1
        End If
        If FinalVal.Equals("44FY") Then
            Result = 69.6
        End If
        If FinalVal.Equals("44JY") Then
            Result = 69.0
        End If
        If FinalVal.Equals("44JQ") Then
            Result = 67.1
        End If
        If FinalVal.Equals("44GY") Then
            Result = 58.3
        End If
        If FinalVal.Equals("44BH") Then
            Result = 75.4
        End If
        If FinalVal.Equals("44HY") Then
            Result = 74.5
        End If
        If FinalVal.Equals("44BY") Then
            Result = 77.0
        End If

        ' Age 45 block, 40 entries. "45AY" gives 77.7, 0.6 above age 44, and "45AM" gives 74.8.
        ' Option 7 gives 58.9 yearly and 57.2 monthly. Option 10 gives 69.1 yearly and 66.7
        ' monthly. The worked example "45CH" = 75.6 is in this block.
        If FinalVal.Equals("45CM") Then
            Result = 74.4
        End If
        If FinalVal.Equals("45JQ") Then
            Result = 67.1
        End If
        If FinalVal.Equals("45BY") Then
            Result = 77.6
        End If
        If FinalVal.Equals("45CH") Then
            Result = 75.6
        End If
        If FinalVal.Equals("45GM") Then
            Result = 57.2
        End If
        If FinalVal.Equals("45DM") Then
            Result = 73.9
        End If
        If FinalVal.Equals("45IM") Then
            Result = 69.9
        End If
        If FinalVal.Equals("45HM") Then
            Result = 72.3
        End If
        ' "45EY" gives 76.0, the same value as "45BH". Option 5 at age 45 has the set 76.0, 74.5,
        ' 73.8 and 73.3.
        If FinalVal.Equals("45EY") Then
            Result = 76.0
        End If
        If FinalVal.Equals("45FM") Then
            Result = 67.1
        End If
        If FinalVal.Equals("45EM") Then
            Result = 73.3
        End If
        If FinalVal.Equals("45DQ") Then
            Result = 74.4
        End If
        If FinalVal.Equals("45JY") Then
            Result = 69.1
        End If
        If FinalVal.Equals("45CY") Then
            Result = 77.2
        End If
        If FinalVal.Equals("45HY") Then
            Result = 75.0
        End If
        If FinalVal.Equals("45BQ") Then
            Result = 75.2
        End If
        If FinalVal.Equals("45GQ") Then
            Result = 57.5
        End If
        If FinalVal.Equals("45GH") Then
            Result = 58.0
        End If
        ' For option 6 only the monthly rate moves between ages 44 and 45, from 67.0 to 67.1. FY
        ' 69.6, FH 68.2 and FQ 67.5 repeat.
        If FinalVal.Equals("45FQ") Then
            Result = 67.5
        End If
        If FinalVal.Equals("45HQ") Then
            Result = 72.7
        End If
        If FinalVal.Equals("45AQ") Then
            Result = 75.3
        End If
        If FinalVal.Equals("45JH") Then
            Result = 67.8
        End If
        If FinalVal.Equals("45CQ") Then
            Result = 74.9
        End If
        If FinalVal.Equals("45AY") Then
            Result = 77.7
        End If
        If FinalVal.Equals("45BH") Then
            Result = 76.0
        End If
        If FinalVal.Equals("45FH") Then
            Result = 68.2
        End If
        If FinalVal.Equals("45BM") Then
            Result = 74.7
        End If
        ' Option 9 at age 45 has the set 72.4, 71.0, 70.3 and 69.9 for Y, H, Q and M.
        If FinalVal.Equals("45IH") Then
            Result = 71.0
        End If
        If FinalVal.Equals("45JM") Then
            Result = 66.7
        End If
        If FinalVal.Equals("45IY") Then
            Result = 72.4
        End If
        If FinalVal.Equals("45DH") Then
            Result = 75.1
        End If
        If FinalVal.Equals("45EH") Then
            Result = 74.5
        End If
        If FinalVal.Equals("45FY") Then
            Result = 69.6
        End If
        If FinalVal.Equals("45EQ") Then
            Result = 73.8
        End If
        If FinalVal.Equals("45HH") Then
            Result = 73.5
        End If
        If FinalVal.Equals("45GY") Then
            Result = 58.9
        End If
        If FinalVal.Equals("45IQ") Then
            Result = 70.3
        End If
        If FinalVal.Equals("45AH") Then
            Result = 76.1
        End If
        If FinalVal.Equals("45AM") Then
            Result = 74.8
        End If
        If FinalVal.Equals("45DY") Then
            Result = 76.6
        End If

        ' Age 46 block, 40 entries. "46AY" gives 78.4, a step of 0.7, and "46AM" gives 75.4.
        ' Option 7 gives 59.6 yearly and 57.9 monthly. Option 10 gives 69.1 yearly and 66.7
        ' monthly.
        If FinalVal.Equals("46JY") Then
            Result = 69.1
        End If
        If FinalVal.Equals("46IQ") Then
            Result = 70.6
        End If
        If FinalVal.Equals("46AM") Then
            Result = 75.4
        End If
        If FinalVal.Equals("46GH") Then
            Result = 58.7
        End If
        If FinalVal.Equals("46IY") Then
            Result = 72.7
        End If
        If FinalVal.Equals("46FQ") Then
            Result = 67.6
        End If
        ' Option 8 at age 46 has the set 75.4, 73.9, 73.2 and 72.7. HY shares 75.4 with "46AM".
        If FinalVal.Equals("46HQ") Then
            Result = 73.2
        End If
        ' Option 4 at age 46 has the set 77.1, 75.6, 74.9 and 74.4. DQ shares 74.9 with "46CM".
        If FinalVal.Equals("46DY") Then
            Result = 77.1
        End If
        If FinalVal.Equals("46CM") Then
            Result = 74.9
        End If
        If FinalVal.Equals("46BM") Then
            Result = 75.3
        End If
        If FinalVal.Equals("46AQ") Then
            Result = 75.9
        End If
        If FinalVal.Equals("46FY") Then
            Result = 69.7
        End If
        If FinalVal.Equals("46GM") Then
            Result = 57.9
        End If
        If FinalVal.Equals("46GY") Then
            Result = 59.6
        End If
        ' Option 2 at age 46 has the set 78.2, 76.6, 75.8 and 75.3. It now trails option 1 by 0.2
        ' yearly and 0.1 in the other modes.
        If FinalVal.Equals("46BY") Then
            Result = 78.2
        End If
        If FinalVal.Equals("46AH") Then
            Result = 76.7
        End If
        If FinalVal.Equals("46CY") Then
            Result = 77.7
        End If
        If FinalVal.Equals("46JH") Then
            Result = 67.8
        End If
        If FinalVal.Equals("46JQ") Then
            Result = 67.1
        End If
        If FinalVal.Equals("46AY") Then
            Result = 78.4
        End If
        If FinalVal.Equals("46DQ") Then
            Result = 74.9
        End If
        If FinalVal.Equals("46IH") Then
            Result = 71.3
        End If
        If FinalVal.Equals("46GQ") Then
            Result = 58.2
        End If
        If FinalVal.Equals("46JM") Then
            Result = 66.7
        End If
        If FinalVal.Equals("46FM") Then
            Result = 67.1
        End If
        If FinalVal.Equals("46EH") Then
            Result = 75.0
        End If
        If FinalVal.Equals("46DH") Then
            Result = 75.6
        End If
        If FinalVal.Equals("46CH") Then
            Result = 76.2
        End If
        If FinalVal.Equals("46HM") Then
            Result = 72.7
        End If
        If FinalVal.Equals("46HH") Then
            Result = 73.9
        End If
        If FinalVal.Equals("46EY") Then
            Result = 76.5
        End If
        If FinalVal.Equals("46DM") Then
            Result = 74.4
        End If
        If FinalVal.Equals("46BH") Then
            Result = 76.6
        End If
        If FinalVal.Equals("46HY") Then
            Result = 75.4
        End If
        If FinalVal.Equals("46EQ") Then
            Result = 74.2
        End If
        If FinalVal.Equals("46FH") Then
            Result = 68.3
        End If
        If FinalVal.Equals("46BQ") Then
            Result = 75.8
        End If
        If FinalVal.Equals("46EM") Then
            Result = 73.8
        End If
        If FinalVal.Equals("46CQ") Then
            Result = 75.4
        End If
        If FinalVal.Equals("46IM") Then
            Result = 70.2
        End If

        ' Age 47 block, 40 entries. "47AY" gives 79.1 and "47AM" gives 76.1. Option 7 gives 60.3
        ' yearly and 58.6 monthly. Option 10 gives 69.2 yearly and 66.8 monthly. The age-48 block
        ' follows directly with no blank line; the spacing has no effect.
        If FinalVal.Equals("47JM") Then
            Result = 66.8
        End If
        ' Option 7 yearly passes 60 at age 47. The option's set here is 60.3, 59.4, 58.9 and 58.6.
        If FinalVal.Equals("47GY") Then
            Result = 60.3
        End If
        If FinalVal.Equals("47GQ") Then
            Result = 58.9
        End If
        If FinalVal.Equals("47AQ") Then
            Result = 76.6
        End If
        If FinalVal.Equals("47AY") Then
            Result = 79.1
        End If
        ' "47DH" gives 76.1, the same value as "47AM". Option 4 at age 47 has the set 77.7, 76.1,
        ' 75.4 and 74.9.
        If FinalVal.Equals("47DH") Then
            Result = 76.1
        End If
        If FinalVal.Equals("47GM") Then
            Result = 58.6
        End If
        If FinalVal.Equals("47DQ") Then
            Result = 75.4
        End If
        If FinalVal.Equals("47BM") Then
            Result = 75.9
        End If
        If FinalVal.Equals("47BY") Then
            Result = 78.9
        End If
        If FinalVal.Equals("47FM") Then
            Result = 67.1
        End If
        If FinalVal.Equals("47EH") Then
            Result = 75.4
        End If
        ' Option 9 yearly reaches 73.0. The option's set at age 47 is 73.0, 71.6, 70.9 and 70.5.
        If FinalVal.Equals("47IY") Then
            Result = 73.0
        End If
        If FinalVal.Equals("47EQ") Then
            Result = 74.7
        End If
        If FinalVal.Equals("47AH") Then
            Result = 77.4
        End If
        If FinalVal.Equals("47BQ") Then
            Result = 76.4
        End If
        If FinalVal.Equals("47FH") Then
            Result = 68.3
        End If
        If FinalVal.Equals("47JY") Then
            Result = 69.2
        End If
        If FinalVal.Equals("47DY") Then
            Result = 77.7
        End If
        If FinalVal.Equals("47GH") Then
            Result = 59.4
        End If
        If FinalVal.Equals("47JH") Then
            Result = 67.8
        End If
        If FinalVal.Equals("47CH") Then
            Result = 76.8
        End If
        If FinalVal.Equals("47BH") Then
            Result = 77.2
        End If
        If FinalVal.Equals("47HH") Then
            Result = 74.4
        End If
        If FinalVal.Equals("47CQ") Then
            Result = 76.0
        End If
        If FinalVal.Equals("47JQ") Then
            Result = 67.2
        End If
        If FinalVal.Equals("47HY") Then
            Result = 75.9
        End If
        If FinalVal.Equals("47FQ") Then
            Result = 67.6
        End If
        If FinalVal.Equals("47HQ") Then
            Result = 73.7
        End If
        If FinalVal.Equals("47IH") Then
            Result = 71.6
        End If
        If FinalVal.Equals("47IM") Then
            Result = 70.5
        End If
        ' Option 3 at age 47 has the set 78.4, 76.8, 76.0 and 75.5 for Y, H, Q and M.
        If FinalVal.Equals("47CM") Then
            Result = 75.5
        End If
        If FinalVal.Equals("47CY") Then
            Result = 78.4
        End If
        If FinalVal.Equals("47FY") Then
            Result = 69.8
        End If
        If FinalVal.Equals("47HM") Then
            Result = 73.2
        End If
        If FinalVal.Equals("47EY") Then
            Result = 76.9
        End If
        If FinalVal.Equals("47AM") Then
            Result = 76.1
        End If
        If FinalVal.Equals("47DM") Then
            Result = 74.9
        End If
        If FinalVal.Equals("47IQ") Then
            Result = 70.9
        End If
        If FinalVal.Equals("47EM") Then
            Result = 74.2
        End If
        ' Age 48 block, 40 entries. A=48, PT=1 and PM="Y" give 79.8, 0.7 above age 47, and PM="M"
        ' gives 76.8. Option 7 gives 61.1 yearly and 59.3 monthly. Option 10 gives 69.2 yearly and
        ' 66.8 monthly.
        If FinalVal.Equals("48HH") Then
            Result = 74.9
        End If
        ' Option 2 at age 48 has the set 79.6, 77.9, 77.1 and 76.6. BM shares 76.6 with "48CQ".
        If FinalVal.Equals("48BY") Then
            Result = 79.6
        End If
        If FinalVal.Equals("48IH") Then
            Result = 71.9
        End If
        If FinalVal.Equals("48DH") Then
            Result = 76.7
        End If
        If FinalVal.Equals("48JQ") Then
            Result = 67.2
        End If
        If FinalVal.Equals("48JM") Then
            Result = 66.8
        End If
        If FinalVal.Equals("48AH") Then
            Result = 78.1
        End If
        If FinalVal.Equals("48IM") Then
            Result = 70.8
        End If
        If FinalVal.Equals("48GQ") Then
            Result = 59.6
        End If
        If FinalVal.Equals("48FM") Then
            Result = 67.2
        End If
        If FinalVal.Equals("48EM") Then
            Result = 74.7
        End If
        If FinalVal.Equals("48DQ") Then
            Result = 75.9
        End If
        If FinalVal.Equals("48IQ") Then
            Result = 71.2
        End If
        If FinalVal.Equals("48GY") Then
            Result = 61.1
        End If
        If FinalVal.Equals("48AQ") Then
            Result = 77.3
        End If
        If FinalVal.Equals("48FY") Then
            Result = 69.9
        End If
        If FinalVal.Equals("48BM") Then
            Result = 76.6
        End If
        If FinalVal.Equals("48IY") Then
            Result = 73.4
        End If
        If FinalVal.Equals("48JH") Then
            Result = 67.9
        End If
        If FinalVal.Equals("48EQ") Then
            Result = 75.2
        End If
        If FinalVal.Equals("48FQ") Then
            Result = 67.7
        End If
        If FinalVal.Equals("48CY") Then
            Result = 79.0
        End If
        If FinalVal.Equals("48AY") Then
            Result = 79.8
        End If
        If FinalVal.Equals("48GH") Then
            Result = 60.1
        End If
        If FinalVal.Equals("48BH") Then
            Result = 77.9
        End If
        If FinalVal.Equals("48FH") Then
            Result = 68.4
        End If
        If FinalVal.Equals("48CQ") Then
            Result = 76.6
        End If
        If FinalVal.Equals("48AM") Then
            Result = 76.8
        End If
        If FinalVal.Equals("48EY") Then
            Result = 77.4
        End If
        ' "48EH" gives 75.9, the same value as "48DQ". Option 5 at age 48 has the set 77.4, 75.9,
        ' 75.2 and 74.7, and its yearly 77.4 also equals "48CH".
        If FinalVal.Equals("48EH") Then
            Result = 75.9
        End If
        If FinalVal.Equals("48HQ") Then
            Result = 74.2
        End If
        If FinalVal.Equals("48HY") Then
            Result = 76.5
        End If
        If FinalVal.Equals("48CH") Then
            Result = 77.4
        End If
        If FinalVal.Equals("48BQ") Then
            Result = 77.1
        End If
        If FinalVal.Equals("48CM") Then
            Result = 76.1
        End If
        ' Option 10 yearly, quarterly and monthly repeat age 47, at 69.2, 67.2 and 66.8. Only JH
        ' moves, from 67.8 to 67.9.
        If FinalVal.Equals("48JY") Then
            Result = 69.2
        End If
        If FinalVal.Equals("48HM") Then
            Result = 73.7
        End If
        If FinalVal.Equals("48DY") Then
            Result = 78.3
        End If
        If FinalVal.Equals("48DM") Then
            Result = 75.4
        End If
        If FinalVal.Equals("48GM") Then
            Result = 59.3
        End If

        ' Age 49 block, 40 entries. "49AY" gives 80.6, a step of 0.8, and "49AM" gives 77.5.
        ' Option 7 gives 61.9 yearly and 60.1 monthly. Option 10 gives 69.3 yearly and 66.8
        ' monthly.
        If FinalVal.Equals("49JH") Then
            Result = 67.9
        End If
        ' Option 8 at age 49 has the set 77.0, 75.4, 74.7 and 74.2 for Y, H, Q and M.
        If FinalVal.Equals("49HH") Then
            Result = 75.4
        End If
        If FinalVal.Equals("49HQ") Then
            Result = 74.7
        End If
        If FinalVal.Equals("49HM") Then
            Result = 74.2
        End If
        If FinalVal.Equals("49CY") Then
            Result = 79.7
        End If
        If FinalVal.Equals("49GH") Then
            Result = 60.9
        End If
        ' Option 1 at age 49 has the set 80.6, 78.9, 78.0 and 77.5. AH shares 78.9 with "49DY",
        ' and AQ shares 78.0 with "49EY".
        If FinalVal.Equals("49AH") Then
            Result = 78.9
        End If
        If FinalVal.Equals("49HY") Then
            Result = 77.0
        End If
        If FinalVal.Equals("49DH") Then
            Result = 77.3
        End If
        If FinalVal.Equals("49CM") Then
            Result = 76.7
        End If
        If FinalVal.Equals("49EH") Then
            Result = 76.4
        End If
        ' Option 6 at age 49 repeats age 48 in every mode: 69.9, 68.4, 67.7 and 67.2.
        If FinalVal.Equals("49FQ") Then
            Result = 67.7
        End If
        If FinalVal.Equals("49CH") Then
            Result = 78.1
        End If
        If FinalVal.Equals("49AM") Then
            Result = 77.5
        End If
        If FinalVal.Equals("49DM") Then
            Result = 76.0
        End If
        If FinalVal.Equals("49AY") Then
            Result = 80.6
        End If
        If FinalVal.Equals("49FH") Then
            Result = 68.4
        End If
        If FinalVal.Equals("49CQ") Then
            Result = 77.3
        End If
        If FinalVal.Equals("49DQ") Then
            Result = 76.5
        End If
        If FinalVal.Equals("49BH") Then
            Result = 78.6
        End If
        If FinalVal.Equals("49JQ") Then
            Result = 67.3
        End If
        If FinalVal.Equals("49EM") Then
            Result = 75.2
        End If
        If FinalVal.Equals("49GQ") Then
            Result = 60.4
        End If
        If FinalVal.Equals("49EY") Then
            Result = 78.0
        End If
        ' Option 9 at age 49 has the set 73.8, 72.3, 71.6 and 71.1 for Y, H, Q and M.
        If FinalVal.Equals("49IH") Then
            Result = 72.3
        End If
        If FinalVal.Equals("49FM") Then
            Result = 67.2
        End If
        If FinalVal.Equals("49IQ") Then
            Result = 71.6
        End If
        If FinalVal.Equals("49DY") Then
            Result = 78.9
        End If
        If FinalVal.Equals("49GY") Then
            Result = 61.9
        End If
        If FinalVal.Equals("49AQ") Then
            Result = 78.0
        End If
        If FinalVal.Equals("49IY") Then
            Result = 73.8
        End If
        If FinalVal.Equals("49GM") Then
            Result = 60.1
        End If
        If FinalVal.Equals("49IM") Then
            Result = 71.1
        End If
        If FinalVal.Equals("49JY") Then
            Result = 69.3
        End If
        If FinalVal.Equals("49BQ") Then
            Result = 77.8
        End If
        If FinalVal.Equals("49BY") Then
            Result = 80.3
        End If
        If FinalVal.Equals("49JM") Then
            Result = 66.8
        End If
        If FinalVal.Equals("49EQ") Then
            Result = 75.7
        End If
        If FinalVal.Equals("49BM") Then
            Result = 77.3
        End If
        If FinalVal.Equals("49FY") Then
            Result = 69.9
        End If

        ' Age 50 block, 40 entries. "50AY" gives 81.4 and "50AM" gives 78.3. Option 7 gives 62.8
        ' yearly and 60.9 monthly. Option 10 gives 69.3 yearly and 66.9 monthly.
        If FinalVal.Equals("50EQ") Then
            Result = 76.2
        End If
        If FinalVal.Equals("50BM") Then
            Result = 78.0
        End If
        If FinalVal.Equals("50JM") Then
            Result = 66.9
        End If
        If FinalVal.Equals("50JQ") Then
            Result = 67.3
        End If
        If FinalVal.Equals("50AY") Then
            Result = 81.4
        End If
        If FinalVal.Equals("50DQ") Then
            Result = 77.1
        End If
        If FinalVal.Equals("50AQ") Then
            Result = 78.8
        End If
        If FinalVal.Equals("50GH") Then
            Result = 61.8
        End If
        If FinalVal.Equals("50GM") Then
            Result = 60.9
        End If
        If FinalVal.Equals("50FQ") Then
            Result = 67.8
        End If
        If FinalVal.Equals("50CY") Then
            Result = 80.4
        End If
        If FinalVal.Equals("50GY") Then
            Result = 62.8
        End If
        If FinalVal.Equals("50FH") Then
            Result = 68.5
        End If
        ' Option 10 half-yearly reaches 68.0 at age 50, while its quarterly rate repeats age 49's
        ' 67.3.
        If FinalVal.Equals("50JH") Then
            Result = 68.0
        End If
        If FinalVal.Equals("50HQ") Then
            Result = 75.3
        End If
        If FinalVal.Equals("50DM") Then
            Result = 76.6
        End If
        ' Option 6 yearly reaches 70.0 for the first time. The option's set at age 50 is 70.0,
        ' 68.5, 67.8 and 67.3.
        If FinalVal.Equals("50FY") Then
            Result = 70.0
        End If
        If FinalVal.Equals("50IY") Then
            Result = 74.2
        End If
        If FinalVal.Equals("50CM") Then
            Result = 77.4
        End If
        If FinalVal.Equals("50IQ") Then
            Result = 72.0
        End If
        If FinalVal.Equals("50JY") Then
            Result = 69.3
        End If
        If FinalVal.Equals("50DY") Then
            Result = 79.5
        End If
        If FinalVal.Equals("50BQ") Then
            Result = 78.6
        End If
        If FinalVal.Equals("50EY") Then
            Result = 78.5
        End If
        If FinalVal.Equals("50HY") Then
            Result = 77.6
        End If
        If FinalVal.Equals("50HH") Then
            Result = 76.0
        End If
        ' Option 2 at age 50 has the set 81.1, 79.4, 78.6 and 78.0. BM shares 78.0 with "50CQ".
        If FinalVal.Equals("50BY") Then
            Result = 81.1
        End If
        If FinalVal.Equals("50HM") Then
            Result = 74.7
        End If
        If FinalVal.Equals("50EM") Then
            Result = 75.7
        End If
        If FinalVal.Equals("50EH") Then
            Result = 77.0
        End If
        If FinalVal.Equals("50DH") Then
            Result = 77.9
        End If
        If FinalVal.Equals("50CH") Then
            Result = 78.8
        End If
        If FinalVal.Equals("50AH") Then
            Result = 79.7
        End If
        If FinalVal.Equals("50AM") Then
            Result = 78.3
        End If
        If FinalVal.Equals("50IH") Then
            Result = 72.7
        End If
        If FinalVal.Equals("50CQ") Then
            Result = 78.0
        End If
        If FinalVal.Equals("50FM") Then
            Result = 67.3
        End If
        If FinalVal.Equals("50GQ") Then
            Result = 61.3
        End If
        If FinalVal.Equals("50BH") Then
            Result = 79.4
        End If
        If FinalVal.Equals("50IM") Then
            Result = 71.5
        End If

        ' Age 51 block, 40 entries. "51AY" gives 82.4, 1.0 above age 50, which is the first yearly
        ' step for option 1 that reaches a whole unit. "51AM" gives 79.1. Option 7 gives 63.8
        ' yearly and 61.8 monthly. Option 10 gives 69.4 yearly and 66.9 monthly.
        If FinalVal.Equals("51BY") Then
            Result = 82.0
        End If
        ' "51EY" gives 79.1, the same value as "51AM". Option 5 at age 51 has the set 79.1, 77.5,
        ' 76.7 and 76.2, and EQ 76.7 also equals "51HH".
        If FinalVal.Equals("51EY") Then
            Result = 79.1
        End If
        If FinalVal.Equals("51AQ") Then
            Result = 79.7
        End If
        If FinalVal.Equals("51JM") Then
            Result = 66.9
        End If
        If FinalVal.Equals("51HQ") Then
            Result = 75.9
        End If
        If FinalVal.Equals("51FY") Then
            Result = 70.1
        End If
        If FinalVal.Equals("51FM") Then
            Result = 67.3
        End If
        If FinalVal.Equals("51IQ") Then
            Result = 72.4
        End If
        If FinalVal.Equals("51DY") Then
            Result = 80.2
        End If
        If FinalVal.Equals("51JQ") Then
            Result = 67.4
        End If
        If FinalVal.Equals("51IY") Then
            Result = 74.6
        End If
        If FinalVal.Equals("51BQ") Then
            Result = 79.4
        End If
        If FinalVal.Equals("51JY") Then
            Result = 69.4
        End If
        If FinalVal.Equals("51GQ") Then
            ' Option 7 at age 51 has the set 63.8, 62.7, 62.1 and 61.8. Every mode gains roughly
            ' 0.8 to 1.0 over age 50.
            Result = 62.1
        End If
        If FinalVal.Equals("51GY") Then
            Result = 63.8
        End If
        If FinalVal.Equals("51GM") Then
            Result = 61.8
        End If
        If FinalVal.Equals("51CQ") Then
            Result = 78.7
        End If
        If FinalVal.Equals("51AH") Then
            Result = 80.6
        End If
        If FinalVal.Equals("51HH") Then
            Result = 76.7
        End If
        If FinalVal.Equals("51EQ") Then
            Result = 76.7
        End If
        If FinalVal.Equals("51GH") Then
            Result = 62.7
        End If
        If FinalVal.Equals("51AM") Then
            Result = 79.1
        End If
        If FinalVal.Equals("51IH") Then
            Result = 73.1
        End If
        If FinalVal.Equals("51AY") Then
            Result = 82.4
        End If
        If FinalVal.Equals("51CY") Then
            Result = 81.2
        End If
        If FinalVal.Equals("51HM") Then
            Result = 75.3
        End If
        If FinalVal.Equals("51DQ") Then
            Result = 77.8
        End If
        If FinalVal.Equals("51BM") Then
            Result = 78.8
        End If
        If FinalVal.Equals("51FQ") Then
            Result = 67.8
        End If
        ' Option 4 at age 51 has the set 80.2, 78.6, 77.8 and 77.2 for Y, H, Q and M.
        If FinalVal.Equals("51DH") Then
            Result = 78.6
        End If
        If FinalVal.Equals("51CH") Then
            Result = 79.5
        End If
        If FinalVal.Equals("51CM") Then
            Result = 78.2
        End If
        If FinalVal.Equals("51JH") Then
            Result = 68.0
        End If
        If FinalVal.Equals("51BH") Then
            Result = 80.2
        End If
        If FinalVal.Equals("51HY") Then
            Result = 78.3
        End If
        If FinalVal.Equals("51EH") Then
            Result = 77.5
        End If
        If FinalVal.Equals("51DM") Then
            Result = 77.2
        End If
        If FinalVal.Equals("51EM") Then
            Result = 76.2
        End If
        If FinalVal.Equals("51IM") Then
            Result = 71.9
        End If
        If FinalVal.Equals("51FH") Then
            Result = 68.6
        End If

        ' Age 52 block, 40 entries. A=52, PT=1 and PM="Y" give 83.3, a step of 0.9, and PM="M"
        ' gives 80.0. Option 7 gives 64.8 yearly and 62.7 monthly. Option 10 gives 69.5 yearly and
        ' 67.0 monthly.
        If FinalVal.Equals("52IH") Then
            Result = 73.6
        End If
        If FinalVal.Equals("52JQ") Then
            Result = 67.4
        End If
        If FinalVal.Equals("52FQ") Then
            Result = 67.9
        End If
        If FinalVal.Equals("52BM") Then
            Result = 79.7
        End If
        ' Option 1 at age 52 has the set 83.3, 81.5, 80.6 and 80.0. Its monthly rate reaches 80
        ' here.
        If FinalVal.Equals("52AH") Then
            Result = 81.5
        End If
        If FinalVal.Equals("52AQ") Then
            Result = 80.6
        End If
        If FinalVal.Equals("52EQ") Then
            Result = 77.3
        End If
        If FinalVal.Equals("52DY") Then
            Result = 80.9
        End If
        If FinalVal.Equals("52FM") Then
            Result = 67.4
        End If
        If FinalVal.Equals("52DH") Then
            Result = 79.3
        End If
        If FinalVal.Equals("52CQ") Then
            Result = 79.5
        End If
        If FinalVal.Equals("52BY") Then
            Result = 82.9
        End If
        If FinalVal.Equals("52FY") Then
            Result = 70.2
        End If
        If FinalVal.Equals("52CY") Then
            Result = 82.0
        End If
        If FinalVal.Equals("52GH") Then
            Result = 63.6
        End If
        ' Option 8 at age 52 has the set 79.0, 77.3, 76.5 and 76.0 for Y, H, Q and M.
        If FinalVal.Equals("52HQ") Then
            Result = 76.5
        End If
        If FinalVal.Equals("52FH") Then
            Result = 68.6
        End If
        If FinalVal.Equals("52EH") Then
            Result = 78.1
        End If
        If FinalVal.Equals("52DQ") Then
            Result = 78.4
        End If
        If FinalVal.Equals("52EM") Then
            Result = 76.8
        End If
        If FinalVal.Equals("52GQ") Then
            Result = 63.1
        End If
        If FinalVal.Equals("52GM") Then
            Result = 62.7
        End If
        If FinalVal.Equals("52BQ") Then
            Result = 80.3
        End If
        If FinalVal.Equals("52JY") Then
            Result = 69.5
        End If
        ' Option 10 monthly reaches 67.0. JQ stays at 67.4, the value it had at age 51.
        If FinalVal.Equals("52JM") Then
            Result = 67.0
        End If
        If FinalVal.Equals("52CM") Then
            Result = 78.9
        End If
        If FinalVal.Equals("52DM") Then
            Result = 77.9
        End If
        If FinalVal.Equals("52IM") Then
            Result = 72.4
        End If
        If FinalVal.Equals("52BH") Then
            Result = 81.1
        End If
        If FinalVal.Equals("52EY") Then
            Result = 79.7
        End If
        If FinalVal.Equals("52IY") Then
            Result = 75.1
        End If
        If FinalVal.Equals("52GY") Then
            Result = 64.8
        End If
        If FinalVal.Equals("52HY") Then
            Result = 79.0
        End If
        If FinalVal.Equals("52JH") Then
            Result = 68.1
        End If
        If FinalVal.Equals("52IQ") Then
            Result = 72.8
        End If
        If FinalVal.Equals("52AY") Then
            Result = 83.3
        End If
        If FinalVal.Equals("52HM") Then
            Result = 76.0
        End If
        If FinalVal.Equals("52HH") Then
            Result = 77.3
        End If
        If FinalVal.Equals("52AM") Then
            Result = 80.0
        End If
        If FinalVal.Equals("52CH") Then
            Result = 80.3
        End If

        ' Age 53 block, 40 entries. "53AY" gives 84.3 and "53AM" gives 80.9. Option 7 gives 65.8
        ' yearly and 63.7 monthly. Option 10 gives 69.5 yearly and 67.0 monthly.
        If FinalVal.Equals("53JY") Then
            Result = 69.5
        End If
        ' Option 6 quarterly reaches 68.0. The option's set at age 53 is 70.3, 68.7, 68.0 and
        ' 67.5.
        If FinalVal.Equals("53FQ") Then
            Result = 68.0
        End If
        If FinalVal.Equals("53EQ") Then
            Result = 77.9
        End If
        If FinalVal.Equals("53IH") Then
            Result = 74.0
        End If
        If FinalVal.Equals("53AH") Then
            Result = 82.4
        End If
        If FinalVal.Equals("53BQ") Then
            Result = 81.2
        End If
        ' Option 3 at age 53 has the set 82.9, 81.1, 80.3 and 79.7. CM shares 79.7 with "53HY".
        If FinalVal.Equals("53CY") Then
            Result = 82.9
        End If
        If FinalVal.Equals("53GQ") Then
            Result = 64.1
        End If
        If FinalVal.Equals("53GM") Then
            Result = 63.7
        End If
        If FinalVal.Equals("53HM") Then
            Result = 76.7
        End If
        If FinalVal.Equals("53HY") Then
            Result = 79.7
        End If
        If FinalVal.Equals("53EY") Then
            Result = 80.3
        End If
        If FinalVal.Equals("53HH") Then
            Result = 78.0
        End If
        If FinalVal.Equals("53EM") Then
            Result = 77.3
        End If
        If FinalVal.Equals("53IM") Then
            Result = 72.8
        End If
        If FinalVal.Equals("53AM") Then
            Result = 80.9
        End If
        If FinalVal.Equals("53AY") Then
            Result = 84.3
        End If
        If FinalVal.Equals("53DQ") Then
            Result = 79.2
        End If
        If FinalVal.Equals("53AQ") Then
            Result = 81.5
        End If
        If FinalVal.Equals("53IY") Then
            Result = 75.6
        End If
        If FinalVal.Equals("53GY") Then
            Result = 65.8
        End If
        If FinalVal.Equals("53DY") Then
            Result = 81.7
        End If
        If FinalVal.Equals("53DM") Then
            Result = 78.6
        End If
        If FinalVal.Equals("53CM") Then
            Result = 79.7
        End If
        If FinalVal.Equals("53JQ") Then
            Result = 67.5
        End If
        If FinalVal.Equals("53JH") Then
            Result = 68.1
        End If
        If FinalVal.Equals("53CH") Then
            Result = 81.1
        End If
        If FinalVal.Equals("53FH") Then
            Result = 68.7
        End If
        If FinalVal.Equals("53BM") Then
            Result = 80.6
        End If
        If FinalVal.Equals("53BY") Then
            Result = 83.9
        End If
        If FinalVal.Equals("53CQ") Then
            Result = 80.3
        End If
        If FinalVal.Equals("53IQ") Then
            Result = 73.3
        End If
        If FinalVal.Equals("53GH") Then
            Result = 64.7
        End If
        If FinalVal.Equals("53EH") Then
            Result = 78.7
        End If
        If FinalVal.Equals("53JM") Then
            Result = 67.0
        End If
        ' Option 4 at age 53 has the set 81.7, 80.0, 79.2 and 78.6 for Y, H, Q and M.
        If FinalVal.Equals("53DH") Then
            Result = 80.0
        End If
        If FinalVal.Equals("53BH") Then
            Result = 82.1
        End If
        If FinalVal.Equals("53FY") Then
            Result = 70.3
        End If
        If FinalVal.Equals("53HQ") Then
            Result = 77.2
        End If
        If FinalVal.Equals("53FM") Then
            Result = 67.5
        End If

        ' Age 54 block, 40 entries. "54AY" gives 85.4, 1.1 above age 53, and "54AM" gives 81.9.
        ' Option 7 gives 66.9 yearly and 64.8 monthly. Option 10 gives 69.6 yearly and 67.1
        ' monthly.
        If FinalVal.Equals("54FY") Then
            Result = 70.4
        End If
        ' "54DY" gives 82.5, the same value as "54AQ". Option 4 at age 54 has the set 82.5, 80.7,
        ' 79.9 and 79.4.
        If FinalVal.Equals("54DY") Then
            Result = 82.5
        End If
        If FinalVal.Equals("54GM") Then
            Result = 64.8
        End If
        If FinalVal.Equals("54JQ") Then
            Result = 67.5
        End If
        ' Option 2 at age 54 has the set 84.9, 83.0, 82.1 and 81.5 for Y, H, Q and M.
        If FinalVal.Equals("54BQ") Then
            Result = 82.1
        End If
        If FinalVal.Equals("54IQ") Then
            Result = 73.8
        End If
        If FinalVal.Equals("54CQ") Then
            Result = 81.1
        End If
        If FinalVal.Equals("54HH") Then
            Result = 78.8
        End If
        If FinalVal.Equals("54AM") Then
            Result = 81.9
        End If
        ' "54EM" and "54HQ" both give 77.9. Option 5 at age 54 has the set 80.9, 79.3, 78.5 and
        ' 77.9.
        If FinalVal.Equals("54EM") Then
            Result = 77.9
        End If
        If FinalVal.Equals("54HQ") Then
            Result = 77.9
        End If
        ' Option 6 quarterly and monthly repeat age 53, at 68.0 and 67.5. FY rises to 70.4 and FH
        ' to 68.8.
        If FinalVal.Equals("54FQ") Then
            Result = 68.0
        End If
        If FinalVal.Equals("54JM") Then
            Result = 67.1
        End If
        If FinalVal.Equals("54IY") Then
            Result = 76.1
        End If
        If FinalVal.Equals("54GY") Then
            Result = 66.9
        End If
        If FinalVal.Equals("54CM") Then
            Result = 80.6
        End If
        If FinalVal.Equals("54FH") Then
            Result = 68.8
        End If
        If FinalVal.Equals("54JH") Then
            Result = 68.2
        End If
        If FinalVal.Equals("54CH") Then
            Result = 82.0
        End If
        If FinalVal.Equals("54BM") Then
            Result = 81.5
        End If
        If FinalVal.Equals("54DQ") Then
            Result = 79.9
        End If
        If FinalVal.Equals("54AH") Then
            Result = 83.5
        End If
        If FinalVal.Equals("54GH") Then
            Result = 65.7
        End If
        If FinalVal.Equals("54EH") Then
            Result = 79.3
        End If
        If FinalVal.Equals("54DH") Then
            Result = 80.7
        End If
        If FinalVal.Equals("54DM") Then
            Result = 79.4
        End If
        If FinalVal.Equals("54BH") Then
            Result = 83.0
        End If
        If FinalVal.Equals("54HM") Then
            Result = 77.4
        End If
        If FinalVal.Equals("54HY") Then
            Result = 80.5
        End If
        If FinalVal.Equals("54IM") Then
            Result = 73.3
        End If
        If FinalVal.Equals("54CY") Then
            Result = 83.8
        End If
        If FinalVal.Equals("54AY") Then
            Result = 85.4
        End If
        If FinalVal.Equals("54EQ") Then
            Result = 78.5
        End If
        If FinalVal.Equals("54FM") Then
            Result = 67.5
        End If
        If FinalVal.Equals("54EY") Then
            Result = 80.9
        End If
        If FinalVal.Equals("54GQ") Then
            Result = 65.1
        End If
        If FinalVal.Equals("54AQ") Then
            Result = 82.5
        End If
        If FinalVal.Equals("54BY") Then
            Result = 84.9
        End If
        If FinalVal.Equals("54IH") Then
            Result = 74.6
        End If
        If FinalVal.Equals("54JY") Then
            Result = 69.6
        End If

        ' Age 55 block, 40 entries. "55AY" gives 86.5 and "55AM" gives 83.0. Option 7 gives 68.1
        ' yearly and 65.9 monthly. Option 10 gives 69.7 yearly and 67.1 monthly.
        If FinalVal.Equals("55AH") Then
            Result = 84.6
        End If
        If FinalVal.Equals("55FY") Then
            Result = 70.5
        End If
        If FinalVal.Equals("55DY") Then
            Result = 83.3
        End If
        If FinalVal.Equals("55FH") Then
            Result = 68.9
        End If
        If FinalVal.Equals("55CY") Then
            Result = 84.8
        End If
        If FinalVal.Equals("55JM") Then
            Result = 67.1
        End If
        If FinalVal.Equals("55EM") Then
            Result = 78.5
        End If
        If FinalVal.Equals("55IY") Then
            Result = 76.7
        End If
        If FinalVal.Equals("55AQ") Then
            Result = 83.6
        End If
        ' Option 5 at age 55 has the set 81.5, 79.9, 79.1 and 78.5 for Y, H, Q and M.
        If FinalVal.Equals("55EH") Then
            Result = 79.9
        End If
        ' Option 7 yearly, 68.1, equals "55FQ". It is now only 1.6 below option 10's yearly 69.7.
        If FinalVal.Equals("55GY") Then
            Result = 68.1
        End If
        ' Three keys at age 55 hold 81.5: "55DH", "55EY" and "55CM". Option 4 at this age has the
        ' set 83.3, 81.5, 80.7 and 80.1.
        If FinalVal.Equals("55DH") Then
            Result = 81.5
        End If
        If FinalVal.Equals("55AY") Then
            Result = 86.5
        End If
        If FinalVal.Equals("55DQ") Then
            Result = 80.7
        End If
        If FinalVal.Equals("55EY") Then
            Result = 81.5
        End If
        If FinalVal.Equals("55CQ") Then
            Result = 82.1
        End If
        If FinalVal.Equals("55BM") Then
            Result = 82.5
        End If
        If FinalVal.Equals("55CH") Then
            Result = 82.9
        End If
        If FinalVal.Equals("55CM") Then
            Result = 81.5
        End If
        If FinalVal.Equals("55BY") Then
            Result = 86.0
        End If
        If FinalVal.Equals("55GH") Then
            Result = 66.9
        End If
        If FinalVal.Equals("55GM") Then
            Result = 65.9
        End If
        If FinalVal.Equals("55JY") Then
            Result = 69.7
        End If
        If FinalVal.Equals("55DM") Then
            Result = 80.1
        End If
        If FinalVal.Equals("55GQ") Then
            Result = 66.3
        End If
        If FinalVal.Equals("55HM") Then
            Result = 78.2
        End If
        If FinalVal.Equals("55BQ") Then
            Result = 83.1
        End If
        If FinalVal.Equals("55JH") Then
            Result = 68.3
        End If
        If FinalVal.Equals("55FQ") Then
            Result = 68.1
        End If
        If FinalVal.Equals("55IH") Then
            Result = 75.1
        End If
        If FinalVal.Equals("55AM") Then
            Result = 83.0
        End If
        If FinalVal.Equals("55HH") Then
            Result = 79.6
        End If
        If FinalVal.Equals("55BH") Then
            Result = 84.1
        End If
        If FinalVal.Equals("55JQ") Then
            Result = 67.6
        End If
        If FinalVal.Equals("55IQ") Then
            Result = 74.4
        End If
        ' Option 8 at age 55 has the set 81.3, 79.6, 78.7 and 78.2 for Y, H, Q and M.
        If FinalVal.Equals("55HQ") Then
            Result = 78.7
        End If
        If FinalVal.Equals("55FM") Then
            Result = 67.6
        End If
        If FinalVal.Equals("55HY") Then
            Result = 81.3
        End If
        If FinalVal.Equals("55IM") Then
            Result = 73.9
        End If
        If FinalVal.Equals("55EQ") Then
            Result = 79.1
        End If

        ' Age 56 block, 40 entries. A=56, PT=1 and PM="Y" give 87.8, a step of 1.3, and PM="M"
        ' gives 84.1. Option 7 yearly is 69.3, still below option 10 yearly at 69.8. Option 7
        ' monthly is 67.0 and option 10 monthly is 67.2.
        If FinalVal.Equals("56HQ") Then
            Result = 79.6
        End If
        If FinalVal.Equals("56AM") Then
            Result = 84.1
        End If
        ' Option 9 at age 56 has the set 77.3, 75.7, 75.0 and 74.5 for Y, H, Q and M.
        If FinalVal.Equals("56IQ") Then
            Result = 75.0
        End If
        If FinalVal.Equals("56DM") Then
            Result = 80.9
        End If
        If FinalVal.Equals("56JY") Then
            Result = 69.8
        End If
        If FinalVal.Equals("56HH") Then
            Result = 80.4
        End If
        If FinalVal.Equals("56CQ") Then
            Result = 83.0
        End If
        If FinalVal.Equals("56JM") Then
            Result = 67.2
        End If
        ' "56EY" and "56HY" both give 82.2. Option 5 at age 56 has the set 82.2, 80.5, 79.7 and
        ' 79.1.
        If FinalVal.Equals("56EY") Then
            Result = 82.2
        End If
        ' Option 7 at age 56 has the set 69.3, 68.1, 67.4 and 67.0. Every one of these is still
        ' below option 6's 70.6, 69.0, 68.2 and 67.6.
        If FinalVal.Equals("56GM") Then
            Result = 67.0
        End If
        If FinalVal.Equals("56IM") Then
            Result = 74.5
        End If
        If FinalVal.Equals("56CY") Then
            Result = 85.8
        End If
        If FinalVal.Equals("56BH") Then
            Result = 85.2
        End If
        If FinalVal.Equals("56HY") Then
            Result = 82.2
        End If
        If FinalVal.Equals("56GQ") Then
            Result = 67.4
        End If
        If FinalVal.Equals("56AY") Then
            Result = 87.8
        End If
        If FinalVal.Equals("56GY") Then
            Result = 69.3
        End If
        If FinalVal.Equals("56IH") Then
            Result = 75.7
        End If
        ' "56DY" gives 84.1, the same value as "56AM". Option 4 at age 56 has the set 84.1, 82.4,
        ' 81.5 and 80.9, and DH 82.4 also equals "56CM".
        If FinalVal.Equals("56DY") Then
            Result = 84.1
        End If
        If FinalVal.Equals("56AH") Then
            Result = 85.7
        End If
        If FinalVal.Equals("56CM") Then
            Result = 82.4
        End If
        If FinalVal.Equals("56JQ") Then
            Result = 67.6
        End If
        If FinalVal.Equals("56FQ") Then
            Result = 68.2
        End If
        If FinalVal.Equals("56EQ") Then
            Result = 79.7
        End If
        If FinalVal.Equals("56EM") Then
            Result = 79.1
        End If
        If FinalVal.Equals("56FM") Then
            Result = 67.6
        End If
        If FinalVal.Equals("56DQ") Then
            Result = 81.5
        End If
        If FinalVal.Equals("56BM") Then
            Result = 83.6
        End If
        If FinalVal.Equals("56AQ") Then
            Result = 84.7
        End If
        If FinalVal.Equals("56DH") Then
            Result = 82.4
        End If
        If FinalVal.Equals("56IY") Then
            Result = 77.3
        End If
        If FinalVal.Equals("56JH") Then
            Result = 68.3
        End If
        If FinalVal.Equals("56CH") Then
            Result = 83.9
        End If
        If FinalVal.Equals("56BQ") Then
            Result = 84.2
        End If
        If FinalVal.Equals("56BY") Then
            Result = 87.1
        End If
        If FinalVal.Equals("56GH") Then
            Result = 68.1
        End If
        If FinalVal.Equals("56HM") Then
            Result = 79.0
        End If
        If FinalVal.Equals("56FY") Then
            Result = 70.6
        End If
        If FinalVal.Equals("56EH") Then
            Result = 80.5
        End If
        If FinalVal.Equals("56FH") Then
            Result = 69.0
        End If

        ' Age 57 block, 40 entries. "57AY" gives 89.1 and "57AM" gives 85.3. Option 7 yearly,
        ' 70.7, is now above option 10 yearly, 69.8. Option 7 monthly is 68.3 against 67.2 for
        ' option 10.
        If FinalVal.Equals("57DQ") Then
            Result = 82.4
        End If
        If FinalVal.Equals("57IQ") Then
            Result = 75.6
        End If
        If FinalVal.Equals("57AH") Then
            Result = 87.0
        End If
        If FinalVal.Equals("57DM") Then
            Result = 81.8
        End If
        If FinalVal.Equals("57GM") Then
            Result = 68.3
        End If
        If FinalVal.Equals("57HQ") Then
            Result = 80.4
        End If
        If FinalVal.Equals("57EM") Then
            Result = 79.8
        End If
        ' Option 8 monthly, 79.9, is 0.1 above option 5 monthly, 79.8. Option 8 at age 57 has the
        ' set 83.2, 81.3, 80.4 and 79.9.
        If FinalVal.Equals("57HM") Then
            Result = 79.9
        End If
        If FinalVal.Equals("57CQ") Then
            Result = 84.1
        End If
        If FinalVal.Equals("57BY") Then
            Result = 88.3
        End If
        If FinalVal.Equals("57JM") Then
            Result = 67.2
        End If
        If FinalVal.Equals("57IY") Then
            Result = 78.0
        End If
        If FinalVal.Equals("57IH") Then
            Result = 76.4
        End If
        If FinalVal.Equals("57FM") Then
            Result = 67.7
        End If
        If FinalVal.Equals("57EH") Then
            Result = 81.1
        End If
        ' "57FY" and "57GY" both give 70.7, so option 7 has caught up with option 6 on the yearly
        ' rate. In the other three modes option 7 is already higher: 69.3, 68.7 and 68.3 against
        ' 69.0, 68.2 and 67.7.
        If FinalVal.Equals("57FY") Then
            Result = 70.7
        End If
        If FinalVal.Equals("57AQ") Then
            Result = 85.9
        End If
        ' "57CH" and "57DY" both give 85.0. Option 3 at age 57 has the set 86.9, 85.0, 84.1 and
        ' 83.5.
        If FinalVal.Equals("57CH") Then
            Result = 85.0
        End If
        If FinalVal.Equals("57FH") Then
            Result = 69.0
        End If
        If FinalVal.Equals("57BQ") Then
            Result = 85.4
        End If
        If FinalVal.Equals("57GY") Then
            Result = 70.7
        End If
        If FinalVal.Equals("57GH") Then
            Result = 69.3
        End If
        If FinalVal.Equals("57BM") Then
            Result = 84.7
        End If
        If FinalVal.Equals("57EQ") Then
            Result = 80.3
        End If
        If FinalVal.Equals("57FQ") Then
            Result = 68.2
        End If
        If FinalVal.Equals("57JQ") Then
            Result = 67.7
        End If
        If FinalVal.Equals("57CM") Then
            Result = 83.5
        End If
        If FinalVal.Equals("57DY") Then
            Result = 85.0
        End If
        If FinalVal.Equals("57JH") Then
            Result = 68.4
        End If
        If FinalVal.Equals("57EY") Then
            Result = 82.8
        End If
        If FinalVal.Equals("57AM") Then
            Result = 85.3
        End If
        If FinalVal.Equals("57HH") Then
            Result = 81.3
        End If
        If FinalVal.Equals("57BH") Then
            Result = 86.3
        End If
        If FinalVal.Equals("57HY") Then
            Result = 83.2
        End If
        If FinalVal.Equals("57IM") Then
            Result = 75.1
        End If
        If FinalVal.Equals("57DH") Then
            Result = 83.2
        End If
        If FinalVal.Equals("57AY") Then
            Result = 89.1
        End If
        ' Option 10 yearly and monthly repeat age 56, at 69.8 and 67.2. JH rises to 68.4 and JQ to
        ' 67.7.
        If FinalVal.Equals("57JY") Then
            Result = 69.8
        End If
        If FinalVal.Equals("57GQ") Then
            Result = 68.7
        End If
        If FinalVal.Equals("57CY") Then
            Result = 86.9
        End If

        ' Age 58 block, 40 entries. "58AY" gives 90.4, 1.3 above age 57, and "58AM" gives 86.6.
        ' Option 7 gives 72.1 yearly and 69.6 monthly. Option 10 gives 69.9 yearly and 67.3
        ' monthly.
        If FinalVal.Equals("58CQ") Then
            Result = 85.2
        End If
        If FinalVal.Equals("58CM") Then
            Result = 84.5
        End If
        If FinalVal.Equals("58DM") Then
            Result = 82.7
        End If
        If FinalVal.Equals("58CH") Then
            Result = 86.1
        End If
        If FinalVal.Equals("58EH") Then
            Result = 81.8
        End If
        If FinalVal.Equals("58EQ") Then
            Result = 80.9
        End If
        If FinalVal.Equals("58EM") Then
            Result = 80.4
        End If
        If FinalVal.Equals("58DQ") Then
            Result = 83.3
        End If
        If FinalVal.Equals("58EY") Then
            Result = 83.5
        End If
        If FinalVal.Equals("58DH") Then
            Result = 84.1
        End If
        If FinalVal.Equals("58DY") Then
            Result = 86.0
        End If
        If FinalVal.Equals("58FQ") Then
            Result = 68.3
        End If
        If FinalVal.Equals("58IQ") Then
            Result = 76.3
        End If
        If FinalVal.Equals("58IH") Then
            Result = 77.1
        End If
        ' Option 9 at age 58 has the set 78.7, 77.1, 76.3 and 75.8 for Y, H, Q and M.
        If FinalVal.Equals("58IY") Then
            Result = 78.7
        End If
        If FinalVal.Equals("58BY") Then
            Result = 89.6
        End If
        If FinalVal.Equals("58HQ") Then
            Result = 81.4
        End If
        If FinalVal.Equals("58HM") Then
            Result = 80.8
        End If
        If FinalVal.Equals("58HH") Then
            Result = 82.3
        End If
        If FinalVal.Equals("58FY") Then
            Result = 70.8
        End If
        If FinalVal.Equals("58HY") Then
            Result = 84.2
        End If
        If FinalVal.Equals("58CY") Then
            Result = 88.1
        End If
        If FinalVal.Equals("58GM") Then
            Result = 69.6
        End If
        ' At age 58 option 7 is above option 6 in all four modes: 72.1, 70.7, 70.0 and 69.6
        ' against 70.8, 69.1, 68.3 and 67.8.
        If FinalVal.Equals("58GQ") Then
            Result = 70.0
        End If
        If FinalVal.Equals("58AY") Then
            Result = 90.4
        End If
        ' "58BQ" gives 86.6, the same value as "58AM". Option 2 at age 58 has the set 89.6, 87.6,
        ' 86.6 and 85.9.
        If FinalVal.Equals("58BQ") Then
            Result = 86.6
        End If
        If FinalVal.Equals("58GH") Then
            Result = 70.7
        End If
        If FinalVal.Equals("58GY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("58FM") Then
            Result = 67.8
        End If
        If FinalVal.Equals("58BM") Then
            Result = 85.9
        End If
        If FinalVal.Equals("58BH") Then
            Result = 87.6
        End If
        If FinalVal.Equals("58JM") Then
            Result = 67.3
        End If
        If FinalVal.Equals("58AM") Then
            Result = 86.6
        End If
        If FinalVal.Equals("58AH") Then
            Result = 88.3
        End If
        If FinalVal.Equals("58IM") Then
            Result = 75.8
        End If
        If FinalVal.Equals("58AQ") Then
            Result = 87.2
        End If
        If FinalVal.Equals("58JQ") Then
            Result = 67.8
        End If
        If FinalVal.Equals("58JY") Then
            Result = 69.9
        End If
        If FinalVal.Equals("58JH") Then
            Result = 68.5
        End If
        If FinalVal.Equals("58FH") Then
            Result = 69.1
        End If

        ' Age 59 block, 40 entries. "59AY" gives 91.9, a step of 1.5, and "59AM" gives 87.9.
        ' Option 7 gives 73.6 yearly and 71.0 monthly. Option 10 gives 70.0 yearly and 67.3
        ' monthly.
        If FinalVal.Equals("59GM") Then
            Result = 71.0
        End If
        ' Option 10 half-yearly, quarterly and monthly repeat age 58, at 68.5, 67.8 and 67.3. Only
        ' the yearly rate moves, to 70.0.
        If FinalVal.Equals("59JH") Then
            Result = 68.5
        End If
        If FinalVal.Equals("59GQ") Then
            Result = 71.5
        End If
        If FinalVal.Equals("59JQ") Then
            Result = 67.8
        End If
        If FinalVal.Equals("59CM") Then
            Result = 85.7
        End If
        If FinalVal.Equals("59DY") Then
            Result = 86.9
        End If
        ' "59BQ" gives 87.9, the same value as "59AM". Option 2 at age 59 has the set 91.1, 88.9,
        ' 87.9 and 87.2.
        If FinalVal.Equals("59BQ") Then
            Result = 87.9
        End If
        ' "59EH" and "59HQ" both give 82.4. Option 5 at age 59 has the set 84.1, 82.4, 81.6 and
        ' 81.0.
        If FinalVal.Equals("59EH") Then
            Result = 82.4
        End If
        If FinalVal.Equals("59CH") Then
            Result = 87.3
        End If
        If FinalVal.Equals("59GY") Then
            Result = 73.6
        End If
        If FinalVal.Equals("59JM") Then
            Result = 67.3
        End If
        ' Option 6 monthly stays at 67.8, as at age 58. The option's set at age 59 is 70.9, 69.2,
        ' 68.4 and 67.8.
        If FinalVal.Equals("59FM") Then
            Result = 67.8
        End If
        If FinalVal.Equals("59AH") Then
            Result = 89.7
        End If
        If FinalVal.Equals("59BM") Then
            Result = 87.2
        End If
        If FinalVal.Equals("59GH") Then
            Result = 72.2
        End If
        If FinalVal.Equals("59EQ") Then
            Result = 81.6
        End If
        If FinalVal.Equals("59IQ") Then
            Result = 77.0
        End If
        If FinalVal.Equals("59IH") Then
            Result = 77.8
        End If
        If FinalVal.Equals("59DQ") Then
            Result = 84.2
        End If
        If FinalVal.Equals("59IY") Then
            Result = 79.5
        End If
        If FinalVal.Equals("59IM") Then
            Result = 76.5
        End If
        If FinalVal.Equals("59BY") Then
            Result = 91.1
        End If
        If FinalVal.Equals("59HM") Then
            Result = 81.8
        End If
        If FinalVal.Equals("59HY") Then
            Result = 85.3
        End If
        If FinalVal.Equals("59JY") Then
            Result = 70.0
        End If
        If FinalVal.Equals("59EY") Then
            Result = 84.1
        End If
        If FinalVal.Equals("59DM") Then
            Result = 83.6
        End If
        If FinalVal.Equals("59CQ") Then
            Result = 86.3
        End If
        If FinalVal.Equals("59AY") Then
            Result = 91.9
        End If
        If FinalVal.Equals("59HQ") Then
            Result = 82.4
        End If
        If FinalVal.Equals("59HH") Then
            Result = 83.3
        End If
        If FinalVal.Equals("59AQ") Then
            Result = 88.6
        End If
        If FinalVal.Equals("59AM") Then
            Result = 87.9
        End If
        If FinalVal.Equals("59BH") Then
            Result = 88.9
        End If
        If FinalVal.Equals("59DH") Then
            Result = 85.1
        End If
        If FinalVal.Equals("59EM") Then
            Result = 81.0
        End If
        If FinalVal.Equals("59FH") Then
            Result = 69.2
        End If
        If FinalVal.Equals("59CY") Then
            Result = 89.3
        End If
        If FinalVal.Equals("59FY") Then
            Result = 70.9
        End If
        If FinalVal.Equals("59FQ") Then
            Result = 68.4
        End If

        ' Age 60 block, 40 entries. A=60, PT=1 and PM="Y" give 93.5, and PM="M" gives 89.4. Option
        ' 7 gives 75.3 yearly and 72.5 monthly. Option 10 gives 70.1 yearly and 67.4 monthly.
        If FinalVal.Equals("60DM") Then
            Result = 84.5
        End If
        If FinalVal.Equals("60CQ") Then
            Result = 87.6
        End If
        If FinalVal.Equals("60FH") Then
            Result = 69.3
        End If
        If FinalVal.Equals("60HQ") Then
            Result = 83.5
        End If
        If FinalVal.Equals("60HH") Then
            Result = 84.5
        End If
        If FinalVal.Equals("60HM") Then
            Result = 82.9
        End If
        ' Option 8 at age 60 has the set 86.4, 84.5, 83.5 and 82.9 for Y, H, Q and M.
        If FinalVal.Equals("60HY") Then
            Result = 86.4
        End If
        If FinalVal.Equals("60DQ") Then
            Result = 85.1
        End If
        If FinalVal.Equals("60EY") Then
            Result = 84.8
        End If
        If FinalVal.Equals("60GM") Then
            Result = 72.5
        End If
        If FinalVal.Equals("60GQ") Then
            Result = 73.0
        End If
        If FinalVal.Equals("60FQ") Then
            Result = 68.5
        End If
        ' Option 2 at age 60 has the set 92.6, 90.4, 89.3 and 88.6 for Y, H, Q and M.
        If FinalVal.Equals("60BQ") Then
            Result = 89.3
        End If
        If FinalVal.Equals("60GH") Then
            Result = 73.8
        End If
        If FinalVal.Equals("60EH") Then
            Result = 83.0
        End If
        If FinalVal.Equals("60CH") Then
            Result = 88.6
        End If
        If FinalVal.Equals("60BH") Then
            Result = 90.4
        End If
        If FinalVal.Equals("60DH") Then
            Result = 86.1
        End If
        If FinalVal.Equals("60AH") Then
            Result = 91.2
        End If
        If FinalVal.Equals("60JM") Then
            Result = 67.4
        End If
        If FinalVal.Equals("60DY") Then
            Result = 87.9
        End If
        If FinalVal.Equals("60CM") Then
            Result = 86.9
        End If
        If FinalVal.Equals("60JQ") Then
            Result = 67.9
        End If
        If FinalVal.Equals("60JH") Then
            Result = 68.6
        End If
        If FinalVal.Equals("60AQ") Then
            Result = 90.1
        End If
        If FinalVal.Equals("60BY") Then
            Result = 92.6
        End If
        If FinalVal.Equals("60EM") Then
            Result = 81.6
        End If
        If FinalVal.Equals("60AY") Then
            Result = 93.5
        End If
        If FinalVal.Equals("60IM") Then
            Result = 77.3
        End If
        If FinalVal.Equals("60CY") Then
            Result = 90.6
        End If
        If FinalVal.Equals("60IQ") Then
            Result = 77.8
        End If
        If FinalVal.Equals("60FY") Then
            Result = 71.1
        End If
        If FinalVal.Equals("60AM") Then
            Result = 89.4
        End If
        If FinalVal.Equals("60IH") Then
            Result = 78.6
        End If
        ' Option 9 yearly passes 80 here. The option's set at age 60 is 80.3, 78.6, 77.8 and 77.3.
        If FinalVal.Equals("60IY") Then
            Result = 80.3
        End If
        If FinalVal.Equals("60JY") Then
            Result = 70.1
        End If
        If FinalVal.Equals("60GY") Then
            Result = 75.3
        End If
        If FinalVal.Equals("60FM") Then
            Result = 67.9
        End If
        If FinalVal.Equals("60BM") Then
            Result = 88.6
        End If
        If FinalVal.Equals("60EQ") Then
            Result = 82.2
        End If

        ' Age 61 block, 40 entries. "61AY" gives 95.3, 1.8 above age 60, and "61AM" gives 91.0.
        ' Option 7 gives 77.0 yearly and 74.2 monthly. Option 10 gives 70.2 yearly and 67.5
        ' monthly.
        If FinalVal.Equals("61FQ") Then
            Result = 68.5
        End If
        If FinalVal.Equals("61IH") Then
            Result = 79.5
        End If
        If FinalVal.Equals("61DH") Then
            Result = 87.1
        End If
        If FinalVal.Equals("61HH") Then
            Result = 85.7
        End If
        If FinalVal.Equals("61JY") Then
            Result = 70.2
        End If
        If FinalVal.Equals("61EQ") Then
            Result = 82.8
        End If
        ' "61BH" and "61CY" both give 92.0. Option 2 at age 61 has the set 94.2, 92.0, 90.9 and
        ' 90.2.
        If FinalVal.Equals("61BH") Then
            Result = 92.0
        End If
        If FinalVal.Equals("61AM") Then
            Result = 91.0
        End If
        If FinalVal.Equals("61BQ") Then
            Result = 90.9
        End If
        If FinalVal.Equals("61JH") Then
            Result = 68.7
        End If
        If FinalVal.Equals("61FY") Then
            Result = 71.2
        End If
        If FinalVal.Equals("61HY") Then
            Result = 87.7
        End If
        If FinalVal.Equals("61CM") Then
            Result = 88.2
        End If
        If FinalVal.Equals("61CY") Then
            Result = 92.0
        End If
        If FinalVal.Equals("61GQ") Then
            Result = 74.7
        End If
        If FinalVal.Equals("61IM") Then
            Result = 78.1
        End If
        If FinalVal.Equals("61AQ") Then
            Result = 91.7
        End If
        If FinalVal.Equals("61BM") Then
            Result = 90.2
        End If
        If FinalVal.Equals("61EY") Then
            Result = 85.4
        End If
        If FinalVal.Equals("61GY") Then
            Result = 77.0
        End If
        If FinalVal.Equals("61GM") Then
            Result = 74.2
        End If
        If FinalVal.Equals("61EM") Then
            Result = 82.3
        End If
        If FinalVal.Equals("61IQ") Then
            Result = 78.7
        End If
        If FinalVal.Equals("61EH") Then
            Result = 83.7
        End If
        If FinalVal.Equals("61BY") Then
            Result = 94.2
        End If
        If FinalVal.Equals("61IY") Then
            Result = 81.3
        End If
        If FinalVal.Equals("61CH") Then
            Result = 89.9
        End If
        If FinalVal.Equals("61JQ") Then
            Result = 68.0
        End If
        If FinalVal.Equals("61CQ") Then
            Result = 88.9
        End If
        If FinalVal.Equals("61FM") Then
            Result = 68.0
        End If
        ' Option 4 at age 61 has the set 89.0, 87.1, 86.1 and 85.5 for Y, H, Q and M.
        If FinalVal.Equals("61DM") Then
            Result = 85.5
        End If
        If FinalVal.Equals("61JM") Then
            Result = 67.5
        End If
        If FinalVal.Equals("61HM") Then
            Result = 84.0
        End If
        If FinalVal.Equals("61DY") Then
            Result = 89.0
        End If
        If FinalVal.Equals("61HQ") Then
            Result = 84.7
        End If
        If FinalVal.Equals("61AH") Then
            Result = 92.9
        End If
        If FinalVal.Equals("61FH") Then
            Result = 69.4
        End If
        ' Option 7 at age 61 has the set 77.0, 75.4, 74.7 and 74.2 for Y, H, Q and M.
        If FinalVal.Equals("61GH") Then
            Result = 75.4
        End If
        If FinalVal.Equals("61AY") Then
            Result = 95.3
        End If
        If FinalVal.Equals("61DQ") Then
            Result = 86.1
        End If

        ' Age 62 block, 40 entries. "62AY" gives 97.1 and "62AM" gives 92.7. Option 7 gives 78.9
        ' yearly and 75.9 monthly. Option 10 gives 70.3 yearly and 67.5 monthly.
        If FinalVal.Equals("62BY") Then
            Result = 96.0
        End If
        If FinalVal.Equals("62IM") Then
            Result = 79.0
        End If
        ' Option 6 monthly holds at 68.0, as at age 61. Option 10 quarterly and monthly also
        ' repeat, at 68.0 and 67.5.
        If FinalVal.Equals("62FM") Then
            Result = 68.0
        End If
        If FinalVal.Equals("62DH") Then
            Result = 88.1
        End If
        If FinalVal.Equals("62BM") Then
            Result = 91.8
        End If
        If FinalVal.Equals("62HM") Then
            Result = 85.3
        End If
        ' "62EY" and "62HQ" both give 86.0. Option 5 at age 62 has the set 86.0, 84.3, 83.4 and
        ' 82.9.
        If FinalVal.Equals("62EY") Then
            Result = 86.0
        End If
        If FinalVal.Equals("62CQ") Then
            Result = 90.3
        End If
        ' "62CY" and "62AQ" both give 93.5. Option 3 at age 62 has the set 93.5, 91.3, 90.3 and
        ' 89.6.
        If FinalVal.Equals("62CY") Then
            Result = 93.5
        End If
        If FinalVal.Equals("62HH") Then
            Result = 87.0
        End If
        If FinalVal.Equals("62IQ") Then
            Result = 79.6
        End If
        If FinalVal.Equals("62FH") Then
            Result = 69.5
        End If
        If FinalVal.Equals("62DM") Then
            Result = 86.5
        End If
        ' Option 9 at age 62 has the set 82.2, 80.4, 79.6 and 79.0 for Y, H, Q and M.
        If FinalVal.Equals("62IY") Then
            Result = 82.2
        End If
        If FinalVal.Equals("62DQ") Then
            Result = 87.1
        End If
        If FinalVal.Equals("62AM") Then
            Result = 92.7
        End If
        If FinalVal.Equals("62BH") Then
            Result = 93.7
        End If
        If FinalVal.Equals("62AY") Then
            Result = 97.1
        End If
        If FinalVal.Equals("62HQ") Then
            Result = 86.0
        End If
        If FinalVal.Equals("62IH") Then
            Result = 80.4
        End If
        If FinalVal.Equals("62FY") Then
            Result = 71.3
        End If
        If FinalVal.Equals("62HY") Then
            Result = 89.1
        End If
        If FinalVal.Equals("62EM") Then
            Result = 82.9
        End If
        If FinalVal.Equals("62CM") Then
            Result = 89.6
        End If
        If FinalVal.Equals("62JH") Then
            Result = 68.8
        End If
        If FinalVal.Equals("62BQ") Then
            Result = 92.5
        End If
        If FinalVal.Equals("62GH") Then
            Result = 77.3
        End If
        If FinalVal.Equals("62DY") Then
            Result = 90.0
        End If
        If FinalVal.Equals("62FQ") Then
            Result = 68.6
        End If
        If FinalVal.Equals("62JY") Then
            Result = 70.3
        End If
        If FinalVal.Equals("62EH") Then
            Result = 84.3
        End If
        If FinalVal.Equals("62EQ") Then
            Result = 83.4
        End If
        If FinalVal.Equals("62GQ") Then
            Result = 76.5
        End If
        If FinalVal.Equals("62AQ") Then
            Result = 93.5
        End If
        If FinalVal.Equals("62AH") Then
            Result = 94.7
        End If
        If FinalVal.Equals("62JM") Then
            Result = 67.5
        End If
        If FinalVal.Equals("62GM") Then
            Result = 75.9
        End If
        If FinalVal.Equals("62CH") Then
            Result = 91.3
        End If
        If FinalVal.Equals("62JQ") Then
            Result = 68.0
        End If
        If FinalVal.Equals("62GY") Then
            Result = 78.9
        End If

        ' Age 63 block, 40 entries. "63AY" gives 99.2, a step of 2.1, and "63AM" gives 94.6.
        ' Option 7 gives 81.0 yearly and 77.9 monthly. Option 10 gives 70.4 yearly and 67.6
        ' monthly.
        If FinalVal.Equals("63AH") Then
            Result = 96.6
        End If
        If FinalVal.Equals("63FH") Then
            Result = 69.6
        End If
        If FinalVal.Equals("63EY") Then
            Result = 86.6
        End If
        ' Option 2 at age 63 has the set 97.9, 95.5, 94.3 and 93.6. BH is 0.1 above option 1
        ' quarterly, 95.4.
        If FinalVal.Equals("63BY") Then
            Result = 97.9
        End If
        If FinalVal.Equals("63HH") Then
            Result = 88.4
        End If
        If FinalVal.Equals("63IH") Then
            Result = 81.4
        End If
        ' "63CM" and "63DY" both give 91.1. Option 3 at age 63 has the set 95.1, 92.8, 91.8 and
        ' 91.1.
        If FinalVal.Equals("63CM") Then
            Result = 91.1
        End If
        If FinalVal.Equals("63GH") Then
            Result = 79.3
        End If
        If FinalVal.Equals("63HM") Then
            Result = 86.7
        End If
        If FinalVal.Equals("63FY") Then
            Result = 71.5
        End If
        If FinalVal.Equals("63EQ") Then
            Result = 84.0
        End If
        If FinalVal.Equals("63HQ") Then
            Result = 87.3
        End If
        If FinalVal.Equals("63CH") Then
            Result = 92.8
        End If
        If FinalVal.Equals("63JM") Then
            Result = 67.6
        End If
        If FinalVal.Equals("63DM") Then
            Result = 87.5
        End If
        If FinalVal.Equals("63EH") Then
            Result = 84.9
        End If
        If FinalVal.Equals("63DQ") Then
            Result = 88.2
        End If
        If FinalVal.Equals("63IY") Then
            Result = 83.3
        End If
        If FinalVal.Equals("63JQ") Then
            Result = 68.1
        End If
        If FinalVal.Equals("63DY") Then
            Result = 91.1
        End If
        ' Option 8 at age 63 has the set 90.6, 88.4, 87.3 and 86.7 for Y, H, Q and M.
        If FinalVal.Equals("63HY") Then
            Result = 90.6
        End If
        If FinalVal.Equals("63AQ") Then
            Result = 95.4
        End If
        If FinalVal.Equals("63DH") Then
            Result = 89.1
        End If
        If FinalVal.Equals("63FM") Then
            Result = 68.1
        End If
        If FinalVal.Equals("63AY") Then
            Result = 99.2
        End If
        If FinalVal.Equals("63GQ") Then
            Result = 78.4
        End If
        If FinalVal.Equals("63CY") Then
            Result = 95.1
        End If
        If FinalVal.Equals("63GY") Then
            Result = 81.0
        End If
        If FinalVal.Equals("63EM") Then
            Result = 83.5
        End If
        ' Option 9 monthly reaches 80.0. The option's set at age 63 is 83.3, 81.4, 80.6 and 80.0.
        If FinalVal.Equals("63IM") Then
            Result = 80.0
        End If
        If FinalVal.Equals("63IQ") Then
            Result = 80.6
        End If
        If FinalVal.Equals("63BQ") Then
            Result = 94.3
        End If
        If FinalVal.Equals("63GM") Then
            Result = 77.9
        End If
        If FinalVal.Equals("63AM") Then
            Result = 94.6
        End If
        If FinalVal.Equals("63JH") Then
            Result = 68.9
        End If
        If FinalVal.Equals("63BH") Then
            Result = 95.5
        End If
        If FinalVal.Equals("63CQ") Then
            Result = 91.8
        End If
        If FinalVal.Equals("63BM") Then
            Result = 93.6
        End If
        If FinalVal.Equals("63JY") Then
            Result = 70.4
        End If
        If FinalVal.Equals("63FQ") Then
            Result = 68.7
        End If

        ' Age 64 block, 40 entries. A=64, PT=1 and PM="Y" give 101.6, the first option-1 yearly
        ' rate above 100, and PM="M" gives 96.7. Option 7 gives 83.3 yearly and 80.0 monthly.
        ' Option 10 gives 70.5 yearly and 67.7 monthly.
        If FinalVal.Equals("64FY") Then
            Result = 71.6
        End If
        If FinalVal.Equals("64AQ") Then
            Result = 97.5
        End If
        If FinalVal.Equals("64JY") Then
            Result = 70.5
        End If
        If FinalVal.Equals("64JM") Then
            Result = 67.7
        End If
        If FinalVal.Equals("64HM") Then
            Result = 88.2
        End If
        If FinalVal.Equals("64BM") Then
            Result = 95.5
        End If
        If FinalVal.Equals("64CQ") Then
            Result = 93.4
        End If
        If FinalVal.Equals("64AH") Then
            Result = 98.8
        End If
        If FinalVal.Equals("64EQ") Then
            Result = 84.6
        End If
        If FinalVal.Equals("64JQ") Then
            Result = 68.2
        End If
        If FinalVal.Equals("64DH") Then
            Result = 90.2
        End If
        If FinalVal.Equals("64IM") Then
            Result = 81.0
        End If
        If FinalVal.Equals("64DQ") Then
            Result = 89.2
        End If
        If FinalVal.Equals("64IH") Then
            Result = 82.5
        End If
        ' "64CY" gives 96.7, the same value as "64AM". Option 3 at age 64 has the set 96.7, 94.5,
        ' 93.4 and 92.6.
        If FinalVal.Equals("64CY") Then
            Result = 96.7
        End If
        If FinalVal.Equals("64IQ") Then
            Result = 81.6
        End If
        If FinalVal.Equals("64EM") Then
            Result = 84.0
        End If
        ' "64DY" and "64HY" both give 92.2. Option 4 at age 64 has the set 92.2, 90.2, 89.2 and
        ' 88.6.
        If FinalVal.Equals("64DY") Then
            Result = 92.2
        End If
        If FinalVal.Equals("64CM") Then
            Result = 92.6
        End If
        If FinalVal.Equals("64AY") Then
            Result = 101.6
        End If
        ' Option 10 half-yearly reaches 69.0. The option's set at age 64 is 70.5, 69.0, 68.2 and
        ' 67.7.
        If FinalVal.Equals("64JH") Then
            Result = 69.0
        End If
        If FinalVal.Equals("64AM") Then
            Result = 96.7
        End If
        If FinalVal.Equals("64IY") Then
            Result = 84.4
        End If
        If FinalVal.Equals("64FQ") Then
            Result = 68.8
        End If
        If FinalVal.Equals("64HY") Then
            Result = 92.2
        End If
        If FinalVal.Equals("64HQ") Then
            Result = 88.9
        End If
        If FinalVal.Equals("64BH") Then
            Result = 97.6
        End If
        If FinalVal.Equals("64GH") Then
            Result = 81.5
        End If
        If FinalVal.Equals("64BQ") Then
            Result = 96.3
        End If
        If FinalVal.Equals("64DM") Then
            Result = 88.6
        End If
        If FinalVal.Equals("64GY") Then
            Result = 83.3
        End If
        If FinalVal.Equals("64FM") Then
            Result = 68.2
        End If
        If FinalVal.Equals("64EY") Then
            Result = 87.2
        End If
        If FinalVal.Equals("64CH") Then
            Result = 94.5
        End If
        If FinalVal.Equals("64FH") Then
            Result = 69.7
        End If
        If FinalVal.Equals("64GM") Then
            Result = 80.0
        End If
        If FinalVal.Equals("64GQ") Then
            Result = 80.6
        End If
        If FinalVal.Equals("64EH") Then
            Result = 85.5
        End If
        ' Option 2 yearly passes 100 here, at 100.1. The key is built from age, option and mode
        ' only, so a three-digit rate changes nothing in the lookup. The option's other rates are
        ' 97.6, 96.3 and 95.5.
        If FinalVal.Equals("64BY") Then
            Result = 100.1
        End If
        If FinalVal.Equals("64HH") Then
            Result = 90.0
        End If

        ' Age 65 block, 40 entries. "65AY" gives 104.1, 2.5 above age 64, and "65AM" gives 99.0.
        ' Option 7 gives 85.9 yearly and 82.3 monthly. Option 10 gives 70.7 yearly and 67.8
        ' monthly.
        If FinalVal.Equals("65DY") Then
            Result = 93.3
        End If
        If FinalVal.Equals("65AY") Then
            Result = 104.1
        End If
        If FinalVal.Equals("65BH") Then
            Result = 99.8
        End If
        If FinalVal.Equals("65HH") Then
            Result = 91.7
        End If
        If FinalVal.Equals("65GY") Then
            Result = 85.9
        End If
        If FinalVal.Equals("65AM") Then
            Result = 99.0
        End If
        If FinalVal.Equals("65FQ") Then
            Result = 68.9
        End If
        If FinalVal.Equals("65DH") Then
            Result = 91.2
        End If
        If FinalVal.Equals("65IH") Then
            Result = 83.7
        End If
        If FinalVal.Equals("65FH") Then
            Result = 69.8
        End If
        If FinalVal.Equals("65BM") Then
            Result = 97.7
        End If
        If FinalVal.Equals("65HY") Then
            Result = 94.0
        End If
        If FinalVal.Equals("65CM") Then
            Result = 94.3
        End If
        If FinalVal.Equals("65GH") Then
            Result = 83.9
        End If
        If FinalVal.Equals("65IM") Then
            Result = 82.2
        End If
        ' Option 10 half-yearly stays at 69.0, as at age 64, and option 6 monthly also repeats, at
        ' 68.2.
        If FinalVal.Equals("65JH") Then
            Result = 69.0
        End If
        ' "65BQ" and "65CY" both give 98.5. Option 2 at age 65 has the set 102.4, 99.8, 98.5 and
        ' 97.7.
        If FinalVal.Equals("65BQ") Then
            Result = 98.5
        End If
        If FinalVal.Equals("65CQ") Then
            Result = 95.0
        End If
        If FinalVal.Equals("65EY") Then
            Result = 87.8
        End If
        If FinalVal.Equals("65EM") Then
            Result = 84.6
        End If
        If FinalVal.Equals("65GM") Then
            Result = 82.3
        End If
        If FinalVal.Equals("65JY") Then
            Result = 70.7
        End If
        If FinalVal.Equals("65GQ") Then
            Result = 83.0
        End If
        If FinalVal.Equals("65AQ") Then
            Result = 99.9
        End If
        If FinalVal.Equals("65IQ") Then
            Result = 82.8
        End If
        If FinalVal.Equals("65JQ") Then
            Result = 68.3
        End If
        If FinalVal.Equals("65EH") Then
            Result = 86.0
        End If
        If FinalVal.Equals("65FM") Then
            Result = 68.2
        End If
        If FinalVal.Equals("65EQ") Then
            Result = 85.1
        End If
        If FinalVal.Equals("65FY") Then
            Result = 71.8
        End If
        If FinalVal.Equals("65BY") Then
            Result = 102.4
        End If
        If FinalVal.Equals("65HM") Then
            Result = 89.8
        End If
        If FinalVal.Equals("65CY") Then
            Result = 98.5
        End If
        If FinalVal.Equals("65DQ") Then
            Result = 90.3
        End If
        If FinalVal.Equals("65DM") Then
            Result = 89.6
        End If
        ' Option 9 at age 65 has the set 85.7, 83.7, 82.8 and 82.2 for Y, H, Q and M.
        If FinalVal.Equals("65IY") Then
            Result = 85.7
        End If
        If FinalVal.Equals("65HQ") Then
            Result = 90.5
        End If
        If FinalVal.Equals("65JM") Then
            Result = 67.8
        End If
        If FinalVal.Equals("65CH") Then
            Result = 96.1
        End If
        If FinalVal.Equals("65AH") Then
            Result = 101.3
        End If

        ' Age 66 block, 40 entries. "66AY" gives 106.9 and "66AM" gives 101.5. Option 7 gives 88.6
        ' yearly and 84.9 monthly. Option 10 gives 70.8 yearly and 67.8 monthly.
        If FinalVal.Equals("66IM") Then
            Result = 83.4
        End If
        ' "66HQ" and "66DH" both give 92.3. Option 8 at age 66 has the set 95.9, 93.5, 92.3 and
        ' 91.6.
        If FinalVal.Equals("66HQ") Then
            Result = 92.3
        End If
        If FinalVal.Equals("66BQ") Then
            Result = 100.8
        End If
        If FinalVal.Equals("66EM") Then
            Result = 85.1
        End If
        If FinalVal.Equals("66BH") Then
            Result = 102.1
        End If
        If FinalVal.Equals("66DY") Then
            Result = 94.3
        End If
        ' "66GH" and "66EH" both give 86.5. Option 7 at age 66 has the set 88.6, 86.5, 85.5 and
        ' 84.9.
        If FinalVal.Equals("66GH") Then
            Result = 86.5
        End If
        If FinalVal.Equals("66JH") Then
            Result = 69.1
        End If
        If FinalVal.Equals("66JM") Then
            Result = 67.8
        End If
        If FinalVal.Equals("66DH") Then
            Result = 92.3
        End If
        If FinalVal.Equals("66FY") Then
            Result = 71.9
        End If
        If FinalVal.Equals("66AH") Then
            Result = 103.9
        End If
        If FinalVal.Equals("66EY") Then
            Result = 88.3
        End If
        If FinalVal.Equals("66BY") Then
            Result = 104.9
        End If
        If FinalVal.Equals("66GM") Then
            Result = 84.9
        End If
        If FinalVal.Equals("66HM") Then
            Result = 91.6
        End If
        If FinalVal.Equals("66AY") Then
            Result = 106.9
        End If
        If FinalVal.Equals("66JY") Then
            Result = 70.8
        End If
        If FinalVal.Equals("66GQ") Then
            Result = 85.5
        End If
        If FinalVal.Equals("66EQ") Then
            Result = 85.7
        End If
        If FinalVal.Equals("66AM") Then
            Result = 101.5
        End If
        If FinalVal.Equals("66GY") Then
            Result = 88.6
        End If
        If FinalVal.Equals("66FQ") Then
            Result = 68.9
        End If
        If FinalVal.Equals("66HH") Then
            Result = 93.5
        End If
        If FinalVal.Equals("66FM") Then
            Result = 68.3
        End If
        If FinalVal.Equals("66EH") Then
            Result = 86.5
        End If
        If FinalVal.Equals("66DQ") Then
            Result = 91.3
        End If
        If FinalVal.Equals("66IH") Then
            Result = 85.0
        End If
        If FinalVal.Equals("66JQ") Then
            Result = 68.4
        End If
        If FinalVal.Equals("66AQ") Then
            Result = 102.5
        End If
        If FinalVal.Equals("66CM") Then
            Result = 96.0
        End If
        If FinalVal.Equals("66IY") Then
            Result = 87.0
        End If
        If FinalVal.Equals("66FH") Then
            Result = 69.9
        End If
        If FinalVal.Equals("66DM") Then
            Result = 90.7
        End If
        ' At age 66 every option-2 rate is at least 100.0: 104.9, 102.1, 100.8 and 100.0.
        If FinalVal.Equals("66BM") Then
            Result = 100.0
        End If
        ' Option 3 yearly passes 100 here. The option's set at age 66 is 100.3, 97.9, 96.7 and
        ' 96.0.
        If FinalVal.Equals("66CY") Then
            Result = 100.3
        End If
        If FinalVal.Equals("66IQ") Then
            Result = 84.0
        End If
        If FinalVal.Equals("66HY") Then
            Result = 95.9
        End If
        If FinalVal.Equals("66CQ") Then
            Result = 96.7
        End If
        If FinalVal.Equals("66CH") Then
            Result = 97.9
        End If

        ' Age 67 block, 40 entries. "67AY" gives 110.0, a step of 3.1, and "67AM" gives 104.3.
        ' Option 7 gives 91.6 yearly and 87.6 monthly. Option 10 gives 70.9 yearly and 67.9
        ' monthly.
        If FinalVal.Equals("67CH") Then
            Result = 99.7
        End If
        If FinalVal.Equals("67CY") Then
            Result = 102.1
        End If
        If FinalVal.Equals("67GQ") Then
            Result = 88.3
        End If
        If FinalVal.Equals("67FQ") Then
            Result = 69.0
        End If
        If FinalVal.Equals("67BQ") Then
            Result = 103.3
        End If
        If FinalVal.Equals("67EM") Then
            Result = 85.6
        End If
        If FinalVal.Equals("67AH") Then
            Result = 106.8
        End If
        If FinalVal.Equals("67GY") Then
            Result = 91.6
        End If
        If FinalVal.Equals("67JM") Then
            Result = 67.9
        End If
        If FinalVal.Equals("67EQ") Then
            Result = 86.1
        End If
        If FinalVal.Equals("67EH") Then
            Result = 87.0
        End If
        ' Option 10 quarterly stays at 68.4, as at age 66. The option's set at age 67 is 70.9,
        ' 69.2, 68.4 and 67.9.
        If FinalVal.Equals("67JQ") Then
            Result = 68.4
        End If
        If FinalVal.Equals("67GH") Then
            Result = 89.4
        End If
        If FinalVal.Equals("67CM") Then
            Result = 97.7
        End If
        If FinalVal.Equals("67DY") Then
            Result = 95.4
        End If
        If FinalVal.Equals("67JH") Then
            Result = 69.2
        End If
        If FinalVal.Equals("67HQ") Then
            Result = 94.3
        End If
        If FinalVal.Equals("67HH") Then
            Result = 95.5
        End If
        If FinalVal.Equals("67BM") Then
            Result = 102.4
        End If
        If FinalVal.Equals("67IH") Then
            Result = 86.4
        End If
        If FinalVal.Equals("67FM") Then
            Result = 68.4
        End If
        If FinalVal.Equals("67AQ") Then
            Result = 105.3
        End If
        If FinalVal.Equals("67AM") Then
            Result = 104.3
        End If
        If FinalVal.Equals("67DQ") Then
            Result = 92.3
        End If
        If FinalVal.Equals("67HY") Then
            Result = 98.1
        End If
        If FinalVal.Equals("67IQ") Then
            Result = 85.4
        End If
        If FinalVal.Equals("67IY") Then
            Result = 88.5
        End If
        If FinalVal.Equals("67DM") Then
            Result = 91.7
        End If
        ' Option 6 half-yearly reaches 70.0. The option's set at age 67 is 72.1, 70.0, 69.0 and
        ' 68.4.
        If FinalVal.Equals("67FH") Then
            Result = 70.0
        End If
        If FinalVal.Equals("67BH") Then
            Result = 104.7
        End If
        ' Option 9 at age 67 has the set 88.5, 86.4, 85.4 and 84.8 for Y, H, Q and M.
        If FinalVal.Equals("67IM") Then
            Result = 84.8
        End If
        If FinalVal.Equals("67EY") Then
            Result = 88.8
        End If
        If FinalVal.Equals("67JY") Then
            Result = 70.9
        End If
        If FinalVal.Equals("67HM") Then
            Result = 93.5
        End If
        If FinalVal.Equals("67CQ") Then
            Result = 98.5
        End If
        If FinalVal.Equals("67BY") Then
            Result = 107.5
        End If
        If FinalVal.Equals("67FY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("67AY") Then
            Result = 110.0
        End If
        If FinalVal.Equals("67DH") Then
            Result = 93.3
        End If
        If FinalVal.Equals("67GM") Then
            Result = 87.6
        End If

        ' Age 68 block, 40 entries. A=68, PT=1 and PM="Y" give 113.3, and PM="M" gives 107.3.
        ' Option 7 gives 94.9 yearly and 90.6 monthly. Option 10 gives 71.0 yearly and 68.0
        ' monthly.
        If FinalVal.Equals("68IY") Then
            Result = 90.1
        End If
        If FinalVal.Equals("68CY") Then
            Result = 104.0
        End If
        If FinalVal.Equals("68HH") Then
            Result = 97.7
        End If
        If FinalVal.Equals("68AY") Then
            Result = 113.3
        End If
        If FinalVal.Equals("68DM") Then
            Result = 92.7
        End If
        If FinalVal.Equals("68GY") Then
            Result = 94.9
        End If
        If FinalVal.Equals("68FQ") Then
            Result = 69.1
        End If
        If FinalVal.Equals("68JQ") Then
            Result = 68.5
        End If
        If FinalVal.Equals("68DQ") Then
            Result = 93.3
        End If
        ' "68CQ" and "68HY" both give 100.4. Option 3 at age 68 has the set 104.0, 101.6, 100.4
        ' and 99.6.
        If FinalVal.Equals("68CQ") Then
            Result = 100.4
        End If
        If FinalVal.Equals("68HM") Then
            Result = 95.6
        End If
        If FinalVal.Equals("68JM") Then
            Result = 68.0
        End If
        If FinalVal.Equals("68HQ") Then
            Result = 96.4
        End If
        If FinalVal.Equals("68AM") Then
            Result = 107.3
        End If
        If FinalVal.Equals("68BY") Then
            Result = 110.4
        End If
        ' Option 6 monthly stays at 68.4, as at age 67, while its yearly rate rises to 72.3.
        If FinalVal.Equals("68FM") Then
            Result = 68.4
        End If
        If FinalVal.Equals("68EH") Then
            Result = 87.4
        End If
        If FinalVal.Equals("68CH") Then
            Result = 101.6
        End If
        If FinalVal.Equals("68AH") Then
            Result = 109.9
        End If
        ' Option 2 at age 68 has the set 110.4, 107.4, 106.0 and 105.1. Its half-yearly rate is
        ' 0.1 above option 1's monthly 107.3.
        If FinalVal.Equals("68BH") Then
            Result = 107.4
        End If
        If FinalVal.Equals("68AQ") Then
            Result = 108.3
        End If
        If FinalVal.Equals("68JY") Then
            Result = 71.0
        End If
        If FinalVal.Equals("68GQ") Then
            Result = 91.4
        End If
        If FinalVal.Equals("68EY") Then
            Result = 89.2
        End If
        If FinalVal.Equals("68FY") Then
            Result = 72.3
        End If
        If FinalVal.Equals("68DH") Then
            Result = 94.3
        End If
        If FinalVal.Equals("68IM") Then
            Result = 86.2
        End If
        If FinalVal.Equals("68GM") Then
            Result = 90.6
        End If
        If FinalVal.Equals("68JH") Then
            Result = 69.3
        End If
        If FinalVal.Equals("68FH") Then
            Result = 70.1
        End If
        If FinalVal.Equals("68EM") Then
            Result = 86.0
        End If
        If FinalVal.Equals("68EQ") Then
            Result = 86.6
        End If
        If FinalVal.Equals("68IH") Then
            Result = 87.9
        End If
        If FinalVal.Equals("68HY") Then
            Result = 100.4
        End If
        If FinalVal.Equals("68DY") Then
            Result = 96.4
        End If
        If FinalVal.Equals("68CM") Then
            Result = 99.6
        End If
        If FinalVal.Equals("68IQ") Then
            Result = 86.9
        End If
        If FinalVal.Equals("68BQ") Then
            Result = 106.0
        End If
        If FinalVal.Equals("68BM") Then
            Result = 105.1
        End If
        If FinalVal.Equals("68GH") Then
            Result = 92.5
        End If

        ' Age 69 block, 40 entries. "69AY" gives 116.9, 3.6 above age 68, and "69AM" gives 110.5.
        ' Option 7 gives 98.4 yearly and 93.8 monthly. Option 10 gives 71.2 yearly and 68.1
        ' monthly.
        If FinalVal.Equals("69BH") Then
            Result = 110.3
        End If
        If FinalVal.Equals("69AH") Then
            Result = 113.3
        End If
        If FinalVal.Equals("69BY") Then
            Result = 113.4
        End If
        If FinalVal.Equals("69AM") Then
            Result = 110.5
        End If
        If FinalVal.Equals("69BQ") Then
            Result = 108.8
        End If
        ' Option 3 at age 69 has the set 106.0, 103.4, 102.2 and 101.4 for Y, H, Q and M.
        If FinalVal.Equals("69CH") Then
            Result = 103.4
        End If
        If FinalVal.Equals("69CY") Then
            Result = 106.0
        End If
        If FinalVal.Equals("69CQ") Then
            Result = 102.2
        End If
        If FinalVal.Equals("69AQ") Then
            Result = 111.6
        End If
        If FinalVal.Equals("69BM") Then
            Result = 107.8
        End If
        If FinalVal.Equals("69CM") Then
            Result = 101.4
        End If
        If FinalVal.Equals("69HQ") Then
            Result = 98.7
        End If
        If FinalVal.Equals("69DQ") Then
            Result = 94.3
        End If
        If FinalVal.Equals("69IH") Then
            Result = 89.6
        End If
        If FinalVal.Equals("69GM") Then
            Result = 93.8
        End If
        If FinalVal.Equals("69FQ") Then
            Result = 69.2
        End If
        If FinalVal.Equals("69GY") Then
            Result = 98.4
        End If
        If FinalVal.Equals("69GQ") Then
            Result = 94.6
        End If
        If FinalVal.Equals("69FY") Then
            Result = 72.4
        End If
        If FinalVal.Equals("69IQ") Then
            Result = 88.5
        End If
        If FinalVal.Equals("69AY") Then
            Result = 116.9
        End If
        ' Option 8 half-yearly passes 100. The option's set at age 69 is 102.9, 100.1, 98.7 and
        ' 97.9.
        If FinalVal.Equals("69HH") Then
            Result = 100.1
        End If
        If FinalVal.Equals("69FH") Then
            Result = 70.2
        End If
        If FinalVal.Equals("69HY") Then
            Result = 102.9
        End If
        If FinalVal.Equals("69DH") Then
            Result = 95.3
        End If
        If FinalVal.Equals("69GH") Then
            Result = 95.9
        End If
        If FinalVal.Equals("69HM") Then
            Result = 97.9
        End If
        If FinalVal.Equals("69JH") Then
            Result = 69.5
        End If
        If FinalVal.Equals("69DY") Then
            Result = 97.4
        End If
        If FinalVal.Equals("69EQ") Then
            Result = 87.0
        End If
        If FinalVal.Equals("69IM") Then
            Result = 87.8
        End If
        If FinalVal.Equals("69DM") Then
            Result = 93.6
        End If
        If FinalVal.Equals("69JY") Then
            Result = 71.2
        End If
        ' "69EH" and "69IM" both give 87.8. Option 5 at age 69 has the set 89.6, 87.8, 87.0 and
        ' 86.4.
        If FinalVal.Equals("69EH") Then
            Result = 87.8
        End If
        If FinalVal.Equals("69IY") Then
            Result = 91.8
        End If
        If FinalVal.Equals("69JM") Then
            Result = 68.1
        End If
        If FinalVal.Equals("69EM") Then
            Result = 86.4
        End If
        If FinalVal.Equals("69FM") Then
            Result = 68.5
        End If
        If FinalVal.Equals("69JQ") Then
            Result = 68.6
        End If
        If FinalVal.Equals("69EY") Then
            Result = 89.6
        End If

        ' Age 70 block, 40 entries. "70AY" gives 120.8 and "70AM" gives 114.0. Option 7 yearly
        ' passes 100 here at 102.2, and option 7 monthly is 97.3. Option 10 gives 71.3 yearly and
        ' 68.1 monthly.
        If FinalVal.Equals("70FM") Then
            Result = 68.5
        End If
        If FinalVal.Equals("70FH") Then
            Result = 70.3
        End If
        If FinalVal.Equals("70FQ") Then
            Result = 69.2
        End If
        If FinalVal.Equals("70BM") Then
            Result = 110.8
        End If
        If FinalVal.Equals("70AY") Then
            Result = 120.8
        End If
        If FinalVal.Equals("70EM") Then
            Result = 86.8
        End If
        If FinalVal.Equals("70EQ") Then
            Result = 87.3
        End If
        If FinalVal.Equals("70EH") Then
            Result = 88.2
        End If
        If FinalVal.Equals("70CH") Then
            Result = 105.4
        End If
        If FinalVal.Equals("70EY") Then
            Result = 89.9
        End If
        If FinalVal.Equals("70DM") Then
            Result = 94.6
        End If
        If FinalVal.Equals("70CY") Then
            Result = 108.0
        End If
        ' At age 70 every option-8 rate is above 100: 105.6, 102.6, 101.2 and 100.3.
        If FinalVal.Equals("70HM") Then
            Result = 100.3
        End If
        If FinalVal.Equals("70JM") Then
            Result = 68.1
        End If
        If FinalVal.Equals("70AH") Then
            Result = 117.0
        End If
        If FinalVal.Equals("70JQ") Then
            Result = 68.7
        End If
        If FinalVal.Equals("70JH") Then
            Result = 69.6
        End If
        If FinalVal.Equals("70AQ") Then
            Result = 115.2
        End If
        If FinalVal.Equals("70JY") Then
            Result = 71.3
        End If
        If FinalVal.Equals("70IM") Then
            Result = 89.6
        End If
        If FinalVal.Equals("70IQ") Then
            Result = 90.3
        End If
        If FinalVal.Equals("70AM") Then
            Result = 114.0
        End If
        If FinalVal.Equals("70GM") Then
            Result = 97.3
        End If
        If FinalVal.Equals("70IY") Then
            Result = 93.7
        End If
        If FinalVal.Equals("70GY") Then
            Result = 102.2
        End If
        If FinalVal.Equals("70BY") Then
            Result = 116.6
        End If
        If FinalVal.Equals("70HQ") Then
            Result = 101.2
        End If
        If FinalVal.Equals("70HH") Then
            Result = 102.6
        End If
        If FinalVal.Equals("70HY") Then
            Result = 105.6
        End If
        ' Option 2 at age 70 has the set 116.6, 113.4, 111.8 and 110.8 for Y, H, Q and M.
        If FinalVal.Equals("70BH") Then
            Result = 113.4
        End If
        If FinalVal.Equals("70CQ") Then
            Result = 104.1
        End If
        If FinalVal.Equals("70GQ") Then
            Result = 98.2
        End If
        If FinalVal.Equals("70FY") Then
            Result = 72.6
        End If
        If FinalVal.Equals("70GH") Then
            Result = 99.5
        End If
        If FinalVal.Equals("70BQ") Then
            Result = 111.8
        End If
        If FinalVal.Equals("70IH") Then
            Result = 91.4
        End If
        ' Option 4 at age 70 has the set 98.3, 96.3, 95.2 and 94.6 for Y, H, Q and M.
        If FinalVal.Equals("70DY") Then
            Result = 98.3
        End If
        If FinalVal.Equals("70CM") Then
            Result = 103.3
        End If
        If FinalVal.Equals("70DH") Then
            Result = 96.3
        End If
        If FinalVal.Equals("70DQ") Then
            Result = 95.2
        End If

        ' Age 71 block, 40 entries. "71AY" gives 125.0, a step of 4.2, and "71AM" gives 117.7.
        ' Option 7 gives 106.3 yearly and 101.0 monthly. Option 10 gives 71.5 yearly and 68.2
        ' monthly.
        If FinalVal.Equals("71BM") Then
            Result = 113.9
        End If
        If FinalVal.Equals("71DQ") Then
            Result = 96.1
        End If
        If FinalVal.Equals("71GY") Then
            Result = 106.3
        End If
        If FinalVal.Equals("71FH") Then
            Result = 70.4
        End If
        If FinalVal.Equals("71IY") Then
            Result = 95.8
        End If
        ' Option 5 moves little from age 70 to 71. Its set goes from 89.9, 88.2, 87.3 and 86.8 to
        ' 90.3, 88.5, 87.7 and 87.1.
        If FinalVal.Equals("71EY") Then
            Result = 90.3
        End If
        If FinalVal.Equals("71HM") Then
            Result = 102.9
        End If
        ' Option 2 at age 71 has the set 120.0, 116.6, 114.9 and 113.9 for Y, H, Q and M.
        If FinalVal.Equals("71BY") Then
            Result = 120.0
        End If
        If FinalVal.Equals("71EH") Then
            Result = 88.5
        End If
        If FinalVal.Equals("71HH") Then
            Result = 105.4
        End If
        ' At age 71 all four option-7 rates are above 100: 106.3, 103.4, 101.9 and 101.0.
        If FinalVal.Equals("71GM") Then
            Result = 101.0
        End If
        If FinalVal.Equals("71EQ") Then
            Result = 87.7
        End If
        If FinalVal.Equals("71HY") Then
            Result = 108.5
        End If
        If FinalVal.Equals("71BH") Then
            Result = 116.6
        End If
        If FinalVal.Equals("71FQ") Then
            Result = 69.3
        End If
        If FinalVal.Equals("71GH") Then
            Result = 103.4
        End If
        If FinalVal.Equals("71DH") Then
            Result = 97.1
        End If
        If FinalVal.Equals("71CH") Then
            Result = 107.3
        End If
        If FinalVal.Equals("71FM") Then
            Result = 68.6
        End If
        If FinalVal.Equals("71GQ") Then
            Result = 101.9
        End If
        If FinalVal.Equals("71BQ") Then
            Result = 114.9
        End If
        If FinalVal.Equals("71HQ") Then
            Result = 103.9
        End If
        If FinalVal.Equals("71AQ") Then
            Result = 119.0
        End If
        If FinalVal.Equals("71CQ") Then
            Result = 106.0
        End If
        If FinalVal.Equals("71JM") Then
            Result = 68.2
        End If
        If FinalVal.Equals("71AH") Then
            Result = 120.9
        End If
        If FinalVal.Equals("71EM") Then
            Result = 87.1
        End If
        If FinalVal.Equals("71JQ") Then
            Result = 68.8
        End If
        If FinalVal.Equals("71JH") Then
            Result = 69.7
        End If
        ' Option 9 at age 71 has the set 95.8, 93.4, 92.2 and 91.4 for Y, H, Q and M.
        If FinalVal.Equals("71IH") Then
            Result = 93.4
        End If
        If FinalVal.Equals("71JY") Then
            Result = 71.5
        End If
        If FinalVal.Equals("71CY") Then
            Result = 109.9
        End If
        If FinalVal.Equals("71AY") Then
            Result = 125.0
        End If
        If FinalVal.Equals("71FY") Then
            Result = 72.8
        End If
        If FinalVal.Equals("71DM") Then
            Result = 95.4
        End If
        If FinalVal.Equals("71IM") Then
            Result = 91.4
        End If
        If FinalVal.Equals("71CM") Then
            Result = 105.1
        End If
        If FinalVal.Equals("71AM") Then
            Result = 117.7
        End If
        If FinalVal.Equals("71DY") Then
            Result = 99.2
        End If
        If FinalVal.Equals("71IQ") Then
            Result = 92.2
        End If

        ' Age 72 block, 40 entries. A=72, PT=1 and PM="Y" give 129.5, and PM="M" gives 121.7.
        ' Option 7 gives 110.7 yearly and 105.0 monthly. Option 10 gives 71.6 yearly and 68.3
        ' monthly.
        If FinalVal.Equals("72EQ") Then
            Result = 87.9
        End If
        If FinalVal.Equals("72FM") Then
            Result = 68.6
        End If
        If FinalVal.Equals("72AY") Then
            Result = 129.5
        End If
        If FinalVal.Equals("72CY") Then
            Result = 111.9
        End If
        If FinalVal.Equals("72FH") Then
            Result = 70.5
        End If
        If FinalVal.Equals("72BM") Then
            Result = 117.1
        End If
        If FinalVal.Equals("72EM") Then
            Result = 87.4
        End If
        If FinalVal.Equals("72DQ") Then
            Result = 96.9
        End If
        If FinalVal.Equals("72FY") Then
            Result = 73.0
        End If
        If FinalVal.Equals("72FQ") Then
            Result = 69.4
        End If
        ' "72IY" and "72DH" both give 98.0. Option 9 at age 72 has the set 98.0, 95.5, 94.3 and
        ' 93.5.
        If FinalVal.Equals("72IY") Then
            Result = 98.0
        End If
        If FinalVal.Equals("72JM") Then
            Result = 68.3
        End If
        If FinalVal.Equals("72AH") Then
            Result = 125.1
        End If
        If FinalVal.Equals("72JQ") Then
            Result = 68.9
        End If
        If FinalVal.Equals("72JH") Then
            Result = 69.8
        End If
        If FinalVal.Equals("72JY") Then
            Result = 71.6
        End If
        If FinalVal.Equals("72AQ") Then
            Result = 123.0
        End If
        If FinalVal.Equals("72CM") Then
            Result = 107.0
        End If
        If FinalVal.Equals("72IM") Then
            Result = 93.5
        End If
        If FinalVal.Equals("72IQ") Then
            Result = 94.3
        End If
        If FinalVal.Equals("72AM") Then
            Result = 121.7
        End If
        If FinalVal.Equals("72HY") Then
            Result = 111.6
        End If
        ' Option 4 yearly passes 100. The option's set at age 72 is 100.1, 98.0, 96.9 and 96.3.
        If FinalVal.Equals("72DY") Then
            Result = 100.1
        End If
        If FinalVal.Equals("72GY") Then
            Result = 110.7
        End If
        If FinalVal.Equals("72HM") Then
            Result = 105.7
        End If
        If FinalVal.Equals("72BY") Then
            Result = 123.5
        End If
        If FinalVal.Equals("72HQ") Then
            Result = 106.8
        End If
        If FinalVal.Equals("72HH") Then
            Result = 108.3
        End If
        If FinalVal.Equals("72BH") Then
            Result = 119.9
        End If
        If FinalVal.Equals("72GM") Then
            Result = 105.0
        End If
        If FinalVal.Equals("72DH") Then
            Result = 98.0
        End If
        ' Option 7 at age 72 has the set 110.7, 107.5, 106.0 and 105.0. Option 8 yearly, 111.6, is
        ' still above option 7 yearly here.
        If FinalVal.Equals("72GQ") Then
            Result = 106.0
        End If
        If FinalVal.Equals("72GH") Then
            Result = 107.5
        End If
        If FinalVal.Equals("72BQ") Then
            Result = 118.2
        End If
        If FinalVal.Equals("72IH") Then
            Result = 95.5
        End If
        If FinalVal.Equals("72CH") Then
            Result = 109.2
        End If
        If FinalVal.Equals("72EH") Then
            Result = 88.8
        End If
        If FinalVal.Equals("72CQ") Then
            Result = 107.9
        End If
        If FinalVal.Equals("72DM") Then
            Result = 96.3
        End If
        If FinalVal.Equals("72EY") Then
            Result = 90.5
        End If

        ' Age 73 block, 40 entries. "73AY" gives 134.4, 4.9 above age 72, and "73AM" gives 126.0.
        ' Option 7 gives 115.5 yearly and 109.2 monthly. Option 10 gives 71.8 yearly and 68.4
        ' monthly.
        If FinalVal.Equals("73FY") Then
            Result = 73.2
        End If
        ' At age 73 option 7 overtakes option 8 in every mode: 115.5, 112.0, 110.3 and 109.2
        ' against 115.0, 111.5, 109.8 and 108.8.
        If FinalVal.Equals("73GQ") Then
            Result = 110.3
        End If
        If FinalVal.Equals("73BM") Then
            Result = 120.5
        End If
        If FinalVal.Equals("73AM") Then
            Result = 126.0
        End If
        ' Option 2 at age 73 has the set 127.1, 123.4, 121.6 and 120.5 for Y, H, Q and M.
        If FinalVal.Equals("73BY") Then
            Result = 127.1
        End If
        If FinalVal.Equals("73CQ") Then
            Result = 109.7
        End If
        If FinalVal.Equals("73CY") Then
            Result = 113.8
        End If
        If FinalVal.Equals("73HQ") Then
            Result = 109.8
        End If
        If FinalVal.Equals("73AH") Then
            Result = 129.6
        End If
        If FinalVal.Equals("73EY") Then
            Result = 90.8
        End If
        If FinalVal.Equals("73BH") Then
            Result = 123.4
        End If
        ' Option 9 yearly passes 100. The option's set at age 73 is 100.5, 97.8, 96.5 and 95.7.
        If FinalVal.Equals("73IY") Then
            Result = 100.5
        End If
        If FinalVal.Equals("73JQ") Then
            Result = 69.0
        End If
        If FinalVal.Equals("73HY") Then
            Result = 115.0
        End If
        If FinalVal.Equals("73JH") Then
            Result = 69.9
        End If
        If FinalVal.Equals("73GM") Then
            Result = 109.2
        End If
        If FinalVal.Equals("73HH") Then
            Result = 111.5
        End If
        If FinalVal.Equals("73DQ") Then
            Result = 97.7
        End If
        If FinalVal.Equals("73HM") Then
            Result = 108.8
        End If
        If FinalVal.Equals("73DY") Then
            Result = 100.8
        End If
        If FinalVal.Equals("73BQ") Then
            Result = 121.6
        End If
        If FinalVal.Equals("73FM") Then
            Result = 68.6
        End If
        If FinalVal.Equals("73CH") Then
            Result = 111.1
        End If
        If FinalVal.Equals("73EQ") Then
            Result = 88.2
        End If
        If FinalVal.Equals("73AQ") Then
            Result = 127.4
        End If
        If FinalVal.Equals("73JM") Then
            Result = 68.4
        End If
        If FinalVal.Equals("73GY") Then
            Result = 115.5
        End If
        If FinalVal.Equals("73CM") Then
            Result = 108.9
        End If
        If FinalVal.Equals("73IQ") Then
            Result = 96.5
        End If
        If FinalVal.Equals("73JY") Then
            Result = 71.8
        End If
        If FinalVal.Equals("73DH") Then
            Result = 98.7
        End If
        If FinalVal.Equals("73GH") Then
            Result = 112.0
        End If
        If FinalVal.Equals("73AY") Then
            Result = 134.4
        End If
        If FinalVal.Equals("73IM") Then
            Result = 95.7
        End If
        If FinalVal.Equals("73DM") Then
            Result = 97.0
        End If
        If FinalVal.Equals("73EH") Then
            Result = 89.0
        End If
        If FinalVal.Equals("73EM") Then
            Result = 87.6
        End If
        If FinalVal.Equals("73FQ") Then
            Result = 69.4
        End If
        If FinalVal.Equals("73FH") Then
            Result = 70.6
        End If
        If FinalVal.Equals("73IH") Then
            Result = 97.8
        End If

        ' Age 74 block, 40 entries. "74AY" gives 139.6 and "74AM" gives 130.5. Option 7 gives
        ' 120.5 yearly and 113.7 monthly. Option 10 gives 71.9 yearly and 68.4 monthly.
        If FinalVal.Equals("74EH") Then
            Result = 89.2
        End If
        If FinalVal.Equals("74FH") Then
            Result = 70.7
        End If
        ' "74HH" and "74GQ" both give 114.9. Option 8 at age 74 has the set 118.6, 114.9, 113.1
        ' and 112.0.
        If FinalVal.Equals("74HH") Then
            Result = 114.9
        End If
        ' Option 3 at age 74 has the set 115.7, 112.9, 111.6 and 110.7 for Y, H, Q and M.
        If FinalVal.Equals("74CQ") Then
            Result = 111.6
        End If
        If FinalVal.Equals("74HY") Then
            Result = 118.6
        End If
        If FinalVal.Equals("74BH") Then
            Result = 127.1
        End If
        ' Option 10 quarterly reaches 69.0 and half-yearly 70.0 at age 74. JM stays at 68.4, as at
        ' age 73.
        If FinalVal.Equals("74JQ") Then
            Result = 69.0
        End If
        If FinalVal.Equals("74BM") Then
            Result = 124.0
        End If
        If FinalVal.Equals("74AH") Then
            Result = 134.5
        End If
        ' Option 4 at age 74 has the set 101.5, 99.4, 98.4 and 97.7 for Y, H, Q and M.
        If FinalVal.Equals("74DH") Then
            Result = 99.4
        End If
        If FinalVal.Equals("74FQ") Then
            Result = 69.5
        End If
        If FinalVal.Equals("74GH") Then
            Result = 116.7
        End If
        If FinalVal.Equals("74BQ") Then
            Result = 125.2
        End If
        If FinalVal.Equals("74GY") Then
            Result = 120.5
        End If
        If FinalVal.Equals("74CH") Then
            Result = 112.9
        End If
        If FinalVal.Equals("74GQ") Then
            Result = 114.9
        End If
        If FinalVal.Equals("74CM") Then
            Result = 110.7
        End If
        If FinalVal.Equals("74EM") Then
            Result = 87.8
        End If
        If FinalVal.Equals("74IQ") Then
            Result = 98.9
        End If
        If FinalVal.Equals("74IH") Then
            Result = 100.3
        End If
        If FinalVal.Equals("74AM") Then
            Result = 130.5
        End If
        If FinalVal.Equals("74DM") Then
            Result = 97.7
        End If
        If FinalVal.Equals("74IM") Then
            Result = 98.1
        End If
        If FinalVal.Equals("74HQ") Then
            Result = 113.1
        End If
        If FinalVal.Equals("74JY") Then
            Result = 71.9
        End If
        If FinalVal.Equals("74DQ") Then
            Result = 98.4
        End If
        If FinalVal.Equals("74DY") Then
            Result = 101.5
        End If
        If FinalVal.Equals("74CY") Then
            Result = 115.7
        End If
        If FinalVal.Equals("74EQ") Then
            Result = 88.4
        End If
        If FinalVal.Equals("74FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("74HM") Then
            Result = 112.0
        End If
        If FinalVal.Equals("74JH") Then
            Result = 70.0
        End If
        If FinalVal.Equals("74BY") Then
            Result = 130.9
        End If
        If FinalVal.Equals("74AQ") Then
            Result = 132.1
        End If
        If FinalVal.Equals("74GM") Then
            Result = 113.7
        End If
        If FinalVal.Equals("74JM") Then
            Result = 68.4
        End If
        If FinalVal.Equals("74EY") Then
            Result = 91.0
        End If
        If FinalVal.Equals("74IY") Then
            Result = 103.1
        End If
        If FinalVal.Equals("74FY") Then
            Result = 73.4
        End If
        If FinalVal.Equals("74AY") Then
            Result = 139.6
        End If

        ' Age 75 block, 40 entries. "75AY" gives 145.1, a step of 5.5, and "75AM" gives 135.3.
        ' Option 7 gives 125.9 yearly and 118.5 monthly. Option 10 gives 72.1 yearly and 68.5
        ' monthly.
        If FinalVal.Equals("75CQ") Then
            Result = 113.3
        End If
        If FinalVal.Equals("75DM") Then
            Result = 98.4
        End If
        ' At age 75 all four option-9 rates are above 100: 105.9, 103.0, 101.5 and 100.6.
        If FinalVal.Equals("75IM") Then
            Result = 100.6
        End If
        If FinalVal.Equals("75BQ") Then
            Result = 128.9
        End If
        If FinalVal.Equals("75GY") Then
            Result = 125.9
        End If
        If FinalVal.Equals("75GH") Then
            Result = 121.8
        End If
        If FinalVal.Equals("75AQ") Then
            Result = 137.0
        End If
        If FinalVal.Equals("75CH") Then
            Result = 114.7
        End If
        If FinalVal.Equals("75DH") Then
            Result = 100.1
        End If
        If FinalVal.Equals("75BH") Then
            Result = 130.8
        End If
        If FinalVal.Equals("75HQ") Then
            Result = 116.6
        End If
        If FinalVal.Equals("75JH") Then
            Result = 70.1
        End If
        If FinalVal.Equals("75EY") Then
            Result = 91.1
        End If
        ' "75HH" and "75GM" both give 118.5. Option 8 at age 75 has the set 122.4, 118.5, 116.6
        ' and 115.4.
        If FinalVal.Equals("75HH") Then
            Result = 118.5
        End If
        If FinalVal.Equals("75HY") Then
            Result = 122.4
        End If
        If FinalVal.Equals("75HM") Then
            Result = 115.4
        End If
        If FinalVal.Equals("75AM") Then
            Result = 135.3
        End If
        If FinalVal.Equals("75IY") Then
            Result = 105.9
        End If
        If FinalVal.Equals("75JY") Then
            Result = 72.1
        End If
        If FinalVal.Equals("75CM") Then
            Result = 112.4
        End If
        If FinalVal.Equals("75JQ") Then
            Result = 69.1
        End If
        If FinalVal.Equals("75GM") Then
            Result = 118.5
        End If
        If FinalVal.Equals("75GQ") Then
            Result = 119.8
        End If
        If FinalVal.Equals("75BY") Then
            Result = 134.8
        End If
        If FinalVal.Equals("75IH") Then
            Result = 103.0
        End If
        If FinalVal.Equals("75IQ") Then
            Result = 101.5
        End If
        If FinalVal.Equals("75DY") Then
            Result = 102.2
        End If
        If FinalVal.Equals("75DQ") Then
            Result = 99.0
        End If
        If FinalVal.Equals("75FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("75FY") Then
            Result = 73.6
        End If
        If FinalVal.Equals("75EH") Then
            Result = 89.4
        End If
        If FinalVal.Equals("75JM") Then
            Result = 68.5
        End If
        If FinalVal.Equals("75FH") Then
            Result = 70.8
        End If
        If FinalVal.Equals("75CY") Then
            Result = 117.5
        End If
        If FinalVal.Equals("75EM") Then
            Result = 88.0
        End If
        ' "75AH" holds 139.6, the same figure as "74AY". The age digits keep the two keys apart.
        ' Option 1 at age 75 has the set 145.1, 139.6, 137.0 and 135.3.
        If FinalVal.Equals("75AH") Then
            Result = 139.6
        End If
        If FinalVal.Equals("75AY") Then
            Result = 145.1
        End If
        If FinalVal.Equals("75BM") Then
            Result = 127.6
        End If
        If FinalVal.Equals("75FQ") Then
            Result = 69.5
        End If
        If FinalVal.Equals("75EQ") Then
            Result = 88.6
        End If

        ' Age 76 block, 40 entries. A=76, PT=1 and PM="Y" give 151.0, and PM="M" gives 140.5.
        ' Option 7 gives 131.7 yearly and 123.6 monthly. Option 10 gives 72.3 yearly and 68.5
        ' monthly.
        If FinalVal.Equals("76BY") Then
            Result = 138.8
        End If
        If FinalVal.Equals("76HQ") Then
            Result = 120.4
        End If
        If FinalVal.Equals("76FY") Then
            Result = 73.8
        End If
        If FinalVal.Equals("76JH") Then
            Result = 70.2
        End If
        If FinalVal.Equals("76GM") Then
            Result = 123.6
        End If
        If FinalVal.Equals("76EY") Then
            Result = 91.3
        End If
        If FinalVal.Equals("76HY") Then
            Result = 126.6
        End If
        If FinalVal.Equals("76BH") Then
            Result = 134.7
        End If
        If FinalVal.Equals("76JQ") Then
            Result = 69.2
        End If
        If FinalVal.Equals("76GQ") Then
            Result = 125.0
        End If
        If FinalVal.Equals("76BM") Then
            Result = 131.3
        End If
        If FinalVal.Equals("76AY") Then
            Result = 151.0
        End If
        If FinalVal.Equals("76HH") Then
            Result = 122.4
        End If
        If FinalVal.Equals("76IH") Then
            Result = 105.8
        End If
        If FinalVal.Equals("76EQ") Then
            Result = 88.7
        End If
        If FinalVal.Equals("76AQ") Then
            Result = 142.3
        End If
        If FinalVal.Equals("76CQ") Then
            Result = 115.1
        End If
        If FinalVal.Equals("76IM") Then
            Result = 103.3
        End If
        ' Option 4 at age 76 has the set 102.7, 100.6, 99.6 and 99.0 for Y, H, Q and M.
        If FinalVal.Equals("76DQ") Then
            Result = 99.6
        End If
        If FinalVal.Equals("76JY") Then
            Result = 72.3
        End If
        If FinalVal.Equals("76IQ") Then
            Result = 104.3
        End If
        If FinalVal.Equals("76HM") Then
            Result = 119.1
        End If
        If FinalVal.Equals("76DM") Then
            Result = 99.0
        End If
        If FinalVal.Equals("76EH") Then
            Result = 89.6
        End If
        If FinalVal.Equals("76CY") Then
            Result = 119.2
        End If
        If FinalVal.Equals("76AM") Then
            Result = 140.5
        End If
        If FinalVal.Equals("76CM") Then
            Result = 114.2
        End If
        If FinalVal.Equals("76IY") Then
            Result = 108.9
        End If
        If FinalVal.Equals("76EM") Then
            Result = 88.1
        End If
        If FinalVal.Equals("76GH") Then
            Result = 127.2
        End If
        If FinalVal.Equals("76DY") Then
            Result = 102.7
        End If
        If FinalVal.Equals("76JM") Then
            Result = 68.5
        End If
        If FinalVal.Equals("76FQ") Then
            Result = 69.6
        End If
        If FinalVal.Equals("76CH") Then
            Result = 116.4
        End If
        If FinalVal.Equals("76BQ") Then
            Result = 132.6
        End If
        ' Option 6 monthly is 68.7 at ages 74, 75 and 76. The option's set at age 76 is 73.8,
        ' 70.9, 69.6 and 68.7.
        If FinalVal.Equals("76FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("76FH") Then
            Result = 70.9
        End If
        ' "76AH" gives 145.1, the same figure as "75AY". Option 1 at age 76 has the set 151.0,
        ' 145.1, 142.3 and 140.5.
        If FinalVal.Equals("76AH") Then
            Result = 145.1
        End If
        If FinalVal.Equals("76GY") Then
            Result = 131.7
        End If
        If FinalVal.Equals("76DH") Then
            Result = 100.6
        End If

        ' Age 77 block, 40 entries. "77AY" gives 157.3, 6.3 above age 76, and "77AM" gives 145.9.
        ' Option 7 gives 137.9 yearly and 129.0 monthly. Option 10 gives 72.4 yearly and 68.6
        ' monthly.
        If FinalVal.Equals("77DH") Then
            Result = 101.2
        End If
        If FinalVal.Equals("77EY") Then
            Result = 91.4
        End If
        If FinalVal.Equals("77GM") Then
            Result = 129.0
        End If
        ' Option 2 at age 77 has the set 143.0, 138.6, 136.5 and 135.1 for Y, H, Q and M.
        If FinalVal.Equals("77BH") Then
            Result = 138.6
        End If
        If FinalVal.Equals("77HY") Then
            Result = 131.0
        End If
        If FinalVal.Equals("77EH") Then
            Result = 89.7
        End If
        If FinalVal.Equals("77CH") Then
            Result = 118.1
        End If
        If FinalVal.Equals("77DY") Then
            Result = 103.2
        End If
        If FinalVal.Equals("77HH") Then
            Result = 126.5
        End If
        If FinalVal.Equals("77CM") Then
            Result = 115.8
        End If
        If FinalVal.Equals("77FY") Then
            Result = 74.1
        End If
        If FinalVal.Equals("77BM") Then
            Result = 135.1
        End If
        If FinalVal.Equals("77BY") Then
            Result = 143.0
        End If
        If FinalVal.Equals("77DQ") Then
            Result = 100.1
        End If
        ' Option 9 at age 77 has the set 112.2, 108.9, 107.3 and 106.3 for Y, H, Q and M.
        If FinalVal.Equals("77IH") Then
            Result = 108.9
        End If
        If FinalVal.Equals("77AH") Then
            Result = 150.9
        End If
        If FinalVal.Equals("77BQ") Then
            Result = 136.5
        End If
        If FinalVal.Equals("77JH") Then
            Result = 70.3
        End If
        If FinalVal.Equals("77IM") Then
            Result = 106.3
        End If
        If FinalVal.Equals("77GQ") Then
            Result = 130.6
        End If
        If FinalVal.Equals("77FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("77IY") Then
            Result = 112.2
        End If
        If FinalVal.Equals("77AQ") Then
            Result = 147.9
        End If
        If FinalVal.Equals("77DM") Then
            Result = 99.5
        End If
        If FinalVal.Equals("77EM") Then
            Result = 88.3
        End If
        If FinalVal.Equals("77AY") Then
            Result = 157.3
        End If
        If FinalVal.Equals("77JY") Then
            Result = 72.4
        End If
        If FinalVal.Equals("77FH") Then
            Result = 71.0
        End If
        If FinalVal.Equals("77EQ") Then
            Result = 88.8
        End If
        ' Option 6 quarterly stays at 69.6, as at age 76, and its monthly rate holds at 68.7.
        If FinalVal.Equals("77FQ") Then
            Result = 69.6
        End If
        If FinalVal.Equals("77JM") Then
            Result = 68.6
        End If
        If FinalVal.Equals("77GH") Then
            Result = 132.9
        End If
        If FinalVal.Equals("77AM") Then
            Result = 145.9
        End If
        If FinalVal.Equals("77GY") Then
            Result = 137.9
        End If
        If FinalVal.Equals("77IQ") Then
            Result = 107.3
        End If
        If FinalVal.Equals("77HM") Then
            Result = 123.0
        End If
        If FinalVal.Equals("77CY") Then
            Result = 120.9
        End If
        If FinalVal.Equals("77JQ") Then
            Result = 69.3
        End If
        If FinalVal.Equals("77HQ") Then
            Result = 124.4
        End If
        If FinalVal.Equals("77CQ") Then
            Result = 116.7
        End If

        ' Age 78 block, 40 entries. "78AY" gives 164.1 and "78AM" gives 151.7. Option 7 gives
        ' 144.5 yearly and 134.8 monthly. Option 10 gives 72.6 yearly and 68.7 monthly.
        If FinalVal.Equals("78JH") Then
            Result = 70.4
        End If
        If FinalVal.Equals("78JY") Then
            Result = 72.6
        End If
        ' Option 8 at age 78 has the set 135.7, 130.9, 128.6 and 127.1 for Y, H, Q and M.
        If FinalVal.Equals("78HH") Then
            Result = 130.9
        End If
        If FinalVal.Equals("78FH") Then
            Result = 71.2
        End If
        If FinalVal.Equals("78DM") Then
            Result = 99.9
        End If
        ' Option 3 at age 78 has the set 122.5, 119.6, 118.3 and 117.4 for Y, H, Q and M.
        If FinalVal.Equals("78CY") Then
            Result = 122.5
        End If
        If FinalVal.Equals("78GY") Then
            Result = 144.5
        End If
        If FinalVal.Equals("78IY") Then
            Result = 115.7
        End If
        If FinalVal.Equals("78EM") Then
            Result = 88.4
        End If
        If FinalVal.Equals("78AY") Then
            Result = 164.1
        End If
        If FinalVal.Equals("78AM") Then
            Result = 151.7
        End If
        If FinalVal.Equals("78HM") Then
            Result = 127.1
        End If
        If FinalVal.Equals("78DY") Then
            Result = 103.7
        End If
        If FinalVal.Equals("78CQ") Then
            Result = 118.3
        End If
        If FinalVal.Equals("78FQ") Then
            Result = 69.7
        End If
        If FinalVal.Equals("78HQ") Then
            Result = 128.6
        End If
        If FinalVal.Equals("78EY") Then
            Result = 91.5
        End If
        If FinalVal.Equals("78FY") Then
            Result = 74.3
        End If
        If FinalVal.Equals("78BQ") Then
            Result = 140.4
        End If
        If FinalVal.Equals("78BY") Then
            Result = 147.1
        End If
        If FinalVal.Equals("78IH") Then
            Result = 112.2
        End If
        If FinalVal.Equals("78EH") Then
            Result = 89.8
        End If
        If FinalVal.Equals("78EQ") Then
            Result = 88.9
        End If
        If FinalVal.Equals("78IM") Then
            Result = 109.4
        End If
        If FinalVal.Equals("78GM") Then
            Result = 134.8
        End If
        If FinalVal.Equals("78BH") Then
            Result = 142.6
        End If
        ' "78BM" and "78GH" both give 139.0. Option 2 at age 78 has the set 147.1, 142.6, 140.4
        ' and 139.0.
        If FinalVal.Equals("78BM") Then
            Result = 139.0
        End If
        If FinalVal.Equals("78DQ") Then
            Result = 100.6
        End If
        If FinalVal.Equals("78JQ") Then
            Result = 69.3
        End If
        If FinalVal.Equals("78AH") Then
            Result = 157.1
        End If
        ' "78JM" and "78FM" both give 68.7, so option 10 and option 6 now share the monthly rate.
        If FinalVal.Equals("78JM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("78GQ") Then
            Result = 136.4
        End If
        If FinalVal.Equals("78CM") Then
            Result = 117.4
        End If
        If FinalVal.Equals("78CH") Then
            Result = 119.6
        End If
        If FinalVal.Equals("78IQ") Then
            Result = 110.5
        End If
        If FinalVal.Equals("78AQ") Then
            Result = 153.8
        End If
        If FinalVal.Equals("78GH") Then
            Result = 139.0
        End If
        If FinalVal.Equals("78HY") Then
            Result = 135.7
        End If
        If FinalVal.Equals("78FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("78DH") Then
            Result = 101.6
        End If

        ' Age 79 block, 40 entries. "79AY" gives 171.2, a step of 7.1, and "79AM" gives 157.8.
        ' Option 7 gives 151.5 yearly and 140.9 monthly. Option 10 gives 72.8 yearly and 68.7
        ' monthly.
        If FinalVal.Equals("79GM") Then
            Result = 140.9
        End If
        If FinalVal.Equals("79AY") Then
            Result = 171.2
        End If
        ' Option 4 monthly passes 100 at age 79. All four option-4 rates here are above 100:
        ' 104.1, 102.0, 101.0 and 100.3.
        If FinalVal.Equals("79DM") Then
            Result = 100.3
        End If
        If FinalVal.Equals("79IY") Then
            Result = 119.4
        End If
        If FinalVal.Equals("79FM") Then
            Result = 68.7
        End If
        ' Option 5 half-yearly stays at 89.8, as at age 78. The option's set at age 79 is 91.6,
        ' 89.8, 89.0 and 88.5.
        If FinalVal.Equals("79EH") Then
            Result = 89.8
        End If
        If FinalVal.Equals("79EQ") Then
            Result = 89.0
        End If
        If FinalVal.Equals("79GQ") Then
            Result = 142.7
        End If
        If FinalVal.Equals("79GH") Then
            Result = 145.5
        End If
        If FinalVal.Equals("79JQ") Then
            Result = 69.4
        End If
        If FinalVal.Equals("79HM") Then
            Result = 131.5
        End If
        If FinalVal.Equals("79CY") Then
            Result = 124.0
        End If
        If FinalVal.Equals("79CH") Then
            Result = 121.1
        End If
        If FinalVal.Equals("79IM") Then
            Result = 112.7
        End If
        If FinalVal.Equals("79AQ") Then
            Result = 160.1
        End If
        If FinalVal.Equals("79AM") Then
            Result = 157.8
        End If
        If FinalVal.Equals("79EM") Then
            Result = 88.5
        End If
        If FinalVal.Equals("79AH") Then
            Result = 163.6
        End If
        If FinalVal.Equals("79BY") Then
            Result = 151.4
        End If
        If FinalVal.Equals("79EY") Then
            Result = 91.6
        End If
        If FinalVal.Equals("79JH") Then
            Result = 70.5
        End If
        If FinalVal.Equals("79JY") Then
            Result = 72.8
        End If
        If FinalVal.Equals("79DY") Then
            Result = 104.1
        End If
        If FinalVal.Equals("79DH") Then
            Result = 102.0
        End If
        ' Option 6 quarterly stays at 69.7, as at age 78, and its monthly rate stays at 68.7.
        If FinalVal.Equals("79FQ") Then
            Result = 69.7
        End If
        If FinalVal.Equals("79CQ") Then
            Result = 119.7
        End If
        If FinalVal.Equals("79FH") Then
            Result = 71.3
        End If
        If FinalVal.Equals("79JM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("79CM") Then
            Result = 118.8
        End If
        If FinalVal.Equals("79IH") Then
            Result = 115.7
        End If
        If FinalVal.Equals("79HH") Then
            Result = 135.5
        End If
        If FinalVal.Equals("79IQ") Then
            Result = 113.9
        End If
        If FinalVal.Equals("79HY") Then
            Result = 140.7
        End If
        If FinalVal.Equals("79FY") Then
            Result = 74.6
        End If
        If FinalVal.Equals("79GY") Then
            Result = 151.5
        End If
        If FinalVal.Equals("79BH") Then
            Result = 146.7
        End If
        If FinalVal.Equals("79BQ") Then
            Result = 144.4
        End If
        If FinalVal.Equals("79HQ") Then
            Result = 133.1
        End If
        If FinalVal.Equals("79BM") Then
            Result = 143.0
        End If
        If FinalVal.Equals("79DQ") Then
            Result = 101.0
        End If

        ' Age 80 block, 40 entries. A=80, PT=1 and PM="Y" give 178.8, and PM="M" gives 164.2.
        ' Option 7 gives 158.9 yearly and 147.3 monthly. Option 10 gives 72.9 yearly and 68.7
        ' monthly; its monthly rate is the same at ages 78, 79 and 80.
        If FinalVal.Equals("80AM") Then
            Result = 164.2
        End If
        ' Option 4 at age 80 has the set 104.4, 102.3, 101.3 and 100.7 for Y, H, Q and M.
        If FinalVal.Equals("80DH") Then
            Result = 102.3
        End If
        If FinalVal.Equals("80JY") Then
            Result = 72.9
        End If
        If FinalVal.Equals("80EH") Then
            Result = 89.9
        End If
        If FinalVal.Equals("80IQ") Then
            Result = 117.5
        End If
        If FinalVal.Equals("80AQ") Then
            Result = 166.7
        End If
        If FinalVal.Equals("80JM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("80FM") Then
            Result = 68.7
        End If
        ' Option 3 at age 80 has the set 125.4, 122.5, 121.1 and 120.2 for Y, H, Q and M.
        If FinalVal.Equals("80CY") Then
            Result = 125.4
        End If
        If FinalVal.Equals("80EQ") Then
            Result = 89.1
        End If
        If FinalVal.Equals("80IM") Then
            Result = 116.3
        End If
        If FinalVal.Equals("80DM") Then
            Result = 100.7
        End If
        If FinalVal.Equals("80IH") Then
            Result = 119.4
        End If
        If FinalVal.Equals("80HH") Then
            Result = 140.5
        End If
        If FinalVal.Equals("80HQ") Then
            Result = 137.9
        End If
        If FinalVal.Equals("80HY") Then
            Result = 146.0
        End If
        If FinalVal.Equals("80BY") Then
            Result = 155.7
        End If
        ' Option 5 yearly and monthly repeat age 79, at 91.6 and 88.5. Only EH and EQ move, each
        ' by 0.1.
        If FinalVal.Equals("80EY") Then
            Result = 91.6
        End If
        If FinalVal.Equals("80AY") Then
            Result = 178.8
        End If
        If FinalVal.Equals("80FQ") Then
            Result = 69.8
        End If
        If FinalVal.Equals("80BQ") Then
            Result = 148.5
        End If
        If FinalVal.Equals("80DY") Then
            Result = 104.4
        End If
        If FinalVal.Equals("80FY") Then
            Result = 74.8
        End If
        If FinalVal.Equals("80BH") Then
            Result = 150.8
        End If
        If FinalVal.Equals("80FH") Then
            Result = 71.4
        End If
        If FinalVal.Equals("80JH") Then
            Result = 70.6
        End If
        If FinalVal.Equals("80GM") Then
            Result = 147.3
        End If
        If FinalVal.Equals("80DQ") Then
            Result = 101.3
        End If
        If FinalVal.Equals("80CM") Then
            Result = 120.2
        End If
        ' Option 2 at age 80 has the set 155.7, 150.8, 148.5 and 147.0. BM is 0.3 below option 7
        ' monthly, 147.3.
        If FinalVal.Equals("80BM") Then
            Result = 147.0
        End If
        If FinalVal.Equals("80CQ") Then
            Result = 121.1
        End If
        If FinalVal.Equals("80GH") Then
            Result = 152.4
        End If
        If FinalVal.Equals("80IY") Then
            Result = 123.4
        End If
        If FinalVal.Equals("80JQ") Then
            Result = 69.5
        End If
        If FinalVal.Equals("80GY") Then
            Result = 158.9
        End If
        If FinalVal.Equals("80CH") Then
            Result = 122.5
        End If
        If FinalVal.Equals("80EM") Then
            Result = 88.5
        End If
        If FinalVal.Equals("80HM") Then
            Result = 136.2
        End If
        If FinalVal.Equals("80AH") Then
            Result = 170.6
        End If
        If FinalVal.Equals("80GQ") Then
            Result = 149.3
        End If

        ' Age 81 block, 40 entries. "81AY" gives 186.9, 8.1 above age 80, and "81AM" gives 171.0.
        ' Option 7 gives 166.8 yearly and 154.1 monthly. Option 10 gives 73.1 yearly and 68.8
        ' monthly.
        If FinalVal.Equals("81GQ") Then
            Result = 156.2
        End If
        If FinalVal.Equals("81AY") Then
            Result = 186.9
        End If
        If FinalVal.Equals("81GH") Then
            Result = 159.6
        End If
        If FinalVal.Equals("81GM") Then
            Result = 154.1
        End If
        If FinalVal.Equals("81JQ") Then
            Result = 69.5
        End If
        If FinalVal.Equals("81EY") Then
            Result = 91.7
        End If
        If FinalVal.Equals("81FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("81BH") Then
            Result = 154.9
        End If
        If FinalVal.Equals("81JM") Then
            Result = 68.8
        End If
        ' Option 5 quarterly stays at 89.1, as at age 80, while its half-yearly rate reaches 90.0.
        If FinalVal.Equals("81EQ") Then
            Result = 89.1
        End If
        ' Option 3 at age 81 has the set 126.6, 123.8, 122.4 and 121.5 for Y, H, Q and M.
        If FinalVal.Equals("81CH") Then
            Result = 123.8
        End If
        If FinalVal.Equals("81AQ") Then
            Result = 173.7
        End If
        If FinalVal.Equals("81IM") Then
            Result = 120.0
        End If
        If FinalVal.Equals("81CQ") Then
            Result = 122.4
        End If
        If FinalVal.Equals("81BM") Then
            Result = 151.0
        End If
        ' Option 9 at age 81 has the set 127.7, 123.4, 121.4 and 120.0 for Y, H, Q and M.
        If FinalVal.Equals("81IH") Then
            Result = 123.4
        End If
        If FinalVal.Equals("81AM") Then
            Result = 171.0
        End If
        If FinalVal.Equals("81GY") Then
            Result = 166.8
        End If
        If FinalVal.Equals("81DQ") Then
            Result = 101.6
        End If
        If FinalVal.Equals("81EM") Then
            Result = 88.6
        End If
        If FinalVal.Equals("81HM") Then
            Result = 141.1
        End If
        If FinalVal.Equals("81AH") Then
            Result = 177.9
        End If
        If FinalVal.Equals("81DM") Then
            Result = 101.0
        End If
        If FinalVal.Equals("81BQ") Then
            Result = 152.5
        End If
        If FinalVal.Equals("81FH") Then
            Result = 71.5
        End If
        If FinalVal.Equals("81IQ") Then
            Result = 121.4
        End If
        If FinalVal.Equals("81JY") Then
            Result = 73.1
        End If
        If FinalVal.Equals("81FY") Then
            Result = 75.1
        End If
        If FinalVal.Equals("81FQ") Then
            Result = 69.8
        End If
        If FinalVal.Equals("81HH") Then
            Result = 145.7
        End If
        If FinalVal.Equals("81DY") Then
            Result = 104.7
        End If
        If FinalVal.Equals("81EH") Then
            Result = 90.0
        End If
        If FinalVal.Equals("81CY") Then
            Result = 126.6
        End If
        If FinalVal.Equals("81DH") Then
            Result = 102.6
        End If
        If FinalVal.Equals("81JH") Then
            Result = 70.7
        End If
        If FinalVal.Equals("81IY") Then
            Result = 127.7
        End If
        If FinalVal.Equals("81HY") Then
            Result = 151.7
        End If
        If FinalVal.Equals("81HQ") Then
            Result = 142.9
        End If
        If FinalVal.Equals("81CM") Then
            Result = 121.5
        End If
        If FinalVal.Equals("81BY") Then
            Result = 159.9
        End If

        ' Age 82 block, 40 entries. "82AY" gives 195.5 and "82AM" gives 178.2. Option 7 gives
        ' 175.3 yearly and 161.2 monthly. Option 10 gives 73.3 yearly and 68.8 monthly.
        If FinalVal.Equals("82JY") Then
            Result = 73.3
        End If
        If FinalVal.Equals("82JM") Then
            Result = 68.8
        End If
        ' Option 8 at age 82 has the set 157.7, 151.3, 148.2 and 146.3 for Y, H, Q and M.
        If FinalVal.Equals("82HY") Then
            Result = 157.7
        End If
        If FinalVal.Equals("82AH") Then
            Result = 185.7
        End If
        If FinalVal.Equals("82DQ") Then
            Result = 101.9
        End If
        If FinalVal.Equals("82JH") Then
            Result = 70.8
        End If
        If FinalVal.Equals("82JQ") Then
            Result = 69.6
        End If
        If FinalVal.Equals("82DH") Then
            Result = 102.9
        End If
        ' Option 2 at age 82 has the set 164.2, 159.1, 156.6 and 155.0 for Y, H, Q and M.
        If FinalVal.Equals("82BY") Then
            Result = 164.2
        End If
        If FinalVal.Equals("82CH") Then
            Result = 125.0
        End If
        If FinalVal.Equals("82FH") Then
            Result = 71.6
        End If
        If FinalVal.Equals("82BQ") Then
            Result = 156.6
        End If
        If FinalVal.Equals("82DY") Then
            Result = 104.9
        End If
        If FinalVal.Equals("82GM") Then
            Result = 161.2
        End If
        ' Option 5 yearly, half-yearly and monthly repeat age 81, at 91.7, 90.0 and 88.6. Only EQ
        ' moves, to 89.2.
        If FinalVal.Equals("82EY") Then
            Result = 91.7
        End If
        If FinalVal.Equals("82HQ") Then
            Result = 148.2
        End If
        If FinalVal.Equals("82BH") Then
            Result = 159.1
        End If
        If FinalVal.Equals("82AY") Then
            Result = 195.5
        End If
        If FinalVal.Equals("82AQ") Then
            Result = 181.1
        End If
        If FinalVal.Equals("82FQ") Then
            Result = 69.8
        End If
        If FinalVal.Equals("82GQ") Then
            Result = 163.6
        End If
        ' Option 6 monthly has been 68.7 at every age from 74 through 82.
        If FinalVal.Equals("82FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("82GH") Then
            Result = 167.3
        End If
        If FinalVal.Equals("82CM") Then
            Result = 122.7
        End If
        If FinalVal.Equals("82GY") Then
            Result = 175.3
        End If
        If FinalVal.Equals("82BM") Then
            Result = 155.0
        End If
        If FinalVal.Equals("82DM") Then
            Result = 101.2
        End If
        If FinalVal.Equals("82CQ") Then
            Result = 123.6
        End If
        If FinalVal.Equals("82EQ") Then
            Result = 89.2
        End If
        If FinalVal.Equals("82IM") Then
            Result = 124.0
        End If
        If FinalVal.Equals("82IQ") Then
            Result = 125.4
        End If
        If FinalVal.Equals("82EH") Then
            Result = 90.0
        End If
        If FinalVal.Equals("82IH") Then
            Result = 127.6
        End If
        If FinalVal.Equals("82HH") Then
            Result = 151.3
        End If
        If FinalVal.Equals("82AM") Then
            Result = 178.2
        End If
        If FinalVal.Equals("82HM") Then
            Result = 146.3
        End If
        If FinalVal.Equals("82FY") Then
            Result = 75.4
        End If
        If FinalVal.Equals("82IY") Then
            Result = 132.2
        End If
        If FinalVal.Equals("82CY") Then
            Result = 127.8
        End If
        If FinalVal.Equals("82EM") Then
            Result = 88.6
        End If

        ' Age 83 block, 40 entries. "83AY" gives 204.6, the first rate above 200, a step of 9.1
        ' from age 82. "83AM" gives 185.7. Option 7 gives 184.2 yearly and 168.8 monthly. Option
        ' 10 gives 73.5 yearly and 68.8 monthly.
        If FinalVal.Equals("83EH") Then
            Result = 90.0
        End If
        If FinalVal.Equals("83JM") Then
            Result = 68.8
        End If
        If FinalVal.Equals("83FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("83EQ") Then
            Result = 89.2
        End If
        If FinalVal.Equals("83CY") Then
            Result = 128.9
        End If
        If FinalVal.Equals("83EM") Then
            Result = 88.6
        End If
        If FinalVal.Equals("83AY") Then
            Result = 204.6
        End If
        ' Option 6 half-yearly is 71.9 at age 83. The age-84 entry for the same mode is 71.8, 0.1
        ' lower, so this rate does not rise at every age step.
        If FinalVal.Equals("83FH") Then
            Result = 71.9
        End If
        If FinalVal.Equals("83JQ") Then
            Result = 69.6
        End If
        If FinalVal.Equals("83FY") Then
            Result = 75.7
        End If
        ' Option 2 at age 83 has the set 168.5, 163.2, 160.7 and 159.0 for Y, H, Q and M.
        If FinalVal.Equals("83BM") Then
            Result = 159.0
        End If
        If FinalVal.Equals("83DH") Then
            Result = 103.1
        End If
        If FinalVal.Equals("83FQ") Then
            Result = 69.9
        End If
        If FinalVal.Equals("83HH") Then
            Result = 157.1
        End If
        If FinalVal.Equals("83AQ") Then
            Result = 188.9
        End If
        If FinalVal.Equals("83DQ") Then
            Result = 102.1
        End If
        ' Option 9 at age 83 has the set 137.0, 132.1, 129.8 and 128.3 for Y, H, Q and M.
        If FinalVal.Equals("83IM") Then
            Result = 128.3
        End If
        If FinalVal.Equals("83IQ") Then
            Result = 129.8
        End If
        If FinalVal.Equals("83CM") Then
            Result = 123.8
        End If
        If FinalVal.Equals("83IH") Then
            Result = 132.1
        End If
        If FinalVal.Equals("83AM") Then
            Result = 185.7
        End If
        If FinalVal.Equals("83JY") Then
            Result = 73.5
        End If
        If FinalVal.Equals("83DM") Then
            Result = 101.4
        End If
        If FinalVal.Equals("83IY") Then
            Result = 137.0
        End If
        If FinalVal.Equals("83HM") Then
            Result = 151.7
        End If
        If FinalVal.Equals("83GQ") Then
            Result = 171.4
        End If
        If FinalVal.Equals("83BY") Then
            Result = 168.5
        End If
        If FinalVal.Equals("83BQ") Then
            Result = 160.7
        End If
        If FinalVal.Equals("83CQ") Then
            Result = 124.7
        End If
        If FinalVal.Equals("83DY") Then
            Result = 105.1
        End If
        If FinalVal.Equals("83JH") Then
            Result = 70.9
        End If
        If FinalVal.Equals("83GM") Then
            Result = 168.8
        End If
        If FinalVal.Equals("83EY") Then
            Result = 91.7
        End If
        If FinalVal.Equals("83BH") Then
            Result = 163.2
        End If
        If FinalVal.Equals("83CH") Then
            Result = 126.1
        End If
        If FinalVal.Equals("83HY") Then
            Result = 164.1
        End If
        If FinalVal.Equals("83GH") Then
            Result = 175.5
        End If
        If FinalVal.Equals("83AH") Then
            Result = 193.9
        End If
        If FinalVal.Equals("83GY") Then
            Result = 184.2
        End If
        If FinalVal.Equals("83HQ") Then
            Result = 153.9
        End If

        ' Age 84 block, 40 entries. A=84, PT=1 and PM="Y" give 214.3, and PM="M" gives 193.7, the
        ' same value as option 7 yearly, "84GY". Option 7 monthly is 176.7. Option 10 gives 73.7
        ' yearly and 68.8 monthly.
        If FinalVal.Equals("84AY") Then
            Result = 214.3
        End If
        If FinalVal.Equals("84EM") Then
            Result = 88.7
        End If
        ' Option 6 at age 84 has the set 76.0, 71.8, 69.9 and 68.7. Its yearly-to-half-yearly gap
        ' is now 4.2, against 1.3 at age 30.
        If FinalVal.Equals("84FY") Then
            Result = 76.0
        End If
        If FinalVal.Equals("84DQ") Then
            Result = 102.3
        End If
        If FinalVal.Equals("84GQ") Then
            Result = 179.6
        End If
        If FinalVal.Equals("84IY") Then
            Result = 142.1
        End If
        If FinalVal.Equals("84DM") Then
            Result = 101.6
        End If
        If FinalVal.Equals("84EY") Then
            Result = 91.7
        End If
        ' Option 8 at age 84 has the set 170.9, 163.3, 159.8 and 157.5 for Y, H, Q and M.
        If FinalVal.Equals("84HM") Then
            Result = 157.5
        End If
        If FinalVal.Equals("84EH") Then
            Result = 90.0
        End If
        If FinalVal.Equals("84IH") Then
            Result = 136.8
        End If
        If FinalVal.Equals("84HQ") Then
            Result = 159.8
        End If
        If FinalVal.Equals("84DH") Then
            Result = 103.3
        End If
        If FinalVal.Equals("84AH") Then
            Result = 202.5
        End If
        If FinalVal.Equals("84HH") Then
            Result = 163.3
        End If
        If FinalVal.Equals("84FH") Then
            Result = 71.8
        End If
        If FinalVal.Equals("84FQ") Then
            Result = 69.9
        End If
        If FinalVal.Equals("84HY") Then
            Result = 170.9
        End If
        If FinalVal.Equals("84FM") Then
            Result = 68.7
        End If
        If FinalVal.Equals("84GY") Then
            Result = 193.7
        End If
        If FinalVal.Equals("84GM") Then
            Result = 176.7
        End If
        If FinalVal.Equals("84GH") Then
            Result = 184.1
        End If
        If FinalVal.Equals("84EQ") Then
            Result = 89.2
        End If
        If FinalVal.Equals("84BQ") Then
            Result = 164.7
        End If
        If FinalVal.Equals("84JM") Then
            Result = 68.8
        End If
        If FinalVal.Equals("84AQ") Then
            Result = 197.1
        End If
        If FinalVal.Equals("84AM") Then
            Result = 193.7
        End If
        If FinalVal.Equals("84JQ") Then
            Result = 69.7
        End If
        ' Option 2 at age 84 has the set 172.7, 167.3, 164.7 and 163.0 for Y, H, Q and M.
        If FinalVal.Equals("84BY") Then
            Result = 172.7
        End If
        If FinalVal.Equals("84BH") Then
            Result = 167.3
        End If
        If FinalVal.Equals("84JH") Then
            Result = 71.0
        End If
        If FinalVal.Equals("84DY") Then
            Result = 105.3
        End If
        If FinalVal.Equals("84BM") Then
            Result = 163.0
        End If
        If FinalVal.Equals("84JY") Then
            Result = 73.7
        End If
        ' Option 3 at age 84 has the set 129.9, 127.0, 125.7 and 124.8 for Y, H, Q and M.
        If FinalVal.Equals("84CQ") Then
            Result = 125.7
        End If
        If FinalVal.Equals("84IQ") Then
            Result = 134.3
        End If
        If FinalVal.Equals("84CH") Then
            Result = 127.0
        End If
        If FinalVal.Equals("84IM") Then
            Result = 132.7
        End If
        If FinalVal.Equals("84CY") Then
            Result = 129.9
        End If
        If FinalVal.Equals("84CM") Then
            Result = 124.8
        End If

        ' Age 85 block, the last one; ages above 85 have no keys and return 0. "85AY" gives 224.5,
        ' 10.2 above age 84 and the largest rate in the table. Option 1 runs 224.5, 211.7, 205.8
        ' and 202.0 for Y, H, Q and M. Option 7 gives 203.8 yearly. Option 10 gives 73.9 yearly
        ' and 68.8 monthly.
        If FinalVal.Equals("85GQ") Then
            Result = 188.2
        End If
        ' "85IH" and "85IQ" both give 141.9, so option 9 has the same half-yearly and quarterly
        ' rate at age 85. Its yearly and monthly rates are 147.5 and 137.4.
        If FinalVal.Equals("85IH") Then
            Result = 141.9
        End If
        If FinalVal.Equals("85JQ") Then
            Result = 69.7
        End If
        If FinalVal.Equals("85GM") Then
            Result = 185.1
        End If
        If FinalVal.Equals("85IQ") Then
            Result = 141.9
        End If
        If FinalVal.Equals("85JY") Then
            Result = 73.9
        End If
        If FinalVal.Equals("85JH") Then
            Result = 71.0
        End If
        ' Option 8 at age 85 has the set 178.1, 169.9, 166.0 and 163.6 for Y, H, Q and M.
        If FinalVal.Equals("85HH") Then
            Result = 169.9
        End If
        If FinalVal.Equals("85IY") Then
            Result = 147.5
        End If
        If FinalVal.Equals("85HM") Then
            Result = 163.6
        End If
        If FinalVal.Equals("85IM") Then
            Result = 137.4
        End If
        If FinalVal.Equals("85HQ") Then
            Result = 166.0
        End If
        If FinalVal.Equals("85HY") Then
            Result = 178.1
        End If
        If FinalVal.Equals("85DH") Then
            Result = 103.4
        End If
        If FinalVal.Equals("85AH") Then
            Result = 211.7
        End If
        If FinalVal.Equals("85AQ") Then
            Result = 205.8
        End If
        If FinalVal.Equals("85AM") Then
            Result = 202.0
        End If
        ' From here the age-85 block lists options 2 and 3 in mode order Y, H, Q, M. Option 2
        ' gives 176.8, 171.3, 168.6 and 166.9, and option 3 gives 130.7, 127.9, 126.6 and 125.7.
        If FinalVal.Equals("85BY") Then
            Result = 176.8
        End If
        If FinalVal.Equals("85BH") Then
            Result = 171.3
        End If
        If FinalVal.Equals("85BQ") Then
            Result = 168.6
        End If
        If FinalVal.Equals("85BM") Then
            Result = 166.9
        End If
        If FinalVal.Equals("85CY") Then
            Result = 130.7
        End If
        If FinalVal.Equals("85CH") Then
            Result = 127.9
        End If
        If FinalVal.Equals("85CQ") Then
            Result = 126.6
        End If
        If FinalVal.Equals("85CM") Then
            Result = 125.7
        End If
        If FinalVal.Equals("85FY") Then
            Result = 76.3
        End If
        ' Option 4 at age 85 has the set 105.4, 103.4, 102.4 and 101.8. Option 5, which follows,
        ' has 91.8, 90.1, 89.2 and 88.7.
        If FinalVal.Equals("85DY") Then
            Result = 105.4
        End If
        If FinalVal.Equals("85GH") Then
            Result = 193.1
        End If
        If FinalVal.Equals("85DQ") Then
            Result = 102.4
        End If
        If FinalVal.Equals("85DM") Then
            Result = 101.8
        End If
        If FinalVal.Equals("85EY") Then
            Result = 91.8
        End If
        If FinalVal.Equals("85EH") Then
            Result = 90.1
        End If
        If FinalVal.Equals("85EQ") Then
            Result = 89.2
        End If
        If FinalVal.Equals("85JM") Then
            Result = 68.8
        End If
        If FinalVal.Equals("85EM") Then
            Result = 88.7
        End If
        If FinalVal.Equals("85FH") Then
            Result = 71.9
        End If
        If FinalVal.Equals("85FQ") Then
            Result = 69.9
        End If
        ' Option 6 monthly is 68.7 at every age from 74 to 85. The option's set at age 85 is 76.3,
        ' 71.9, 69.9 and 68.7.
        If FinalVal.Equals("85FM") Then
            Result = 68.7
        End If
        ' Option 7 at age 85 has the set 203.8, 193.1, 188.2 and 185.1 for Y, H, Q and M.
        If FinalVal.Equals("85GY") Then
            Result = 203.8
        End If
        ' This is the last comparison in the function. After it, Result holds the value of the one
        ' key that matched, or the 0.0 default if none did, and is returned unchanged.
        If FinalVal.Equals("85AY") Then
            Result = 224.5
        End If
        'END of Age 30-85




        Return Result
    End Function


End Class
