Partial Public Class AgeExtra
    ''' <summary>
    ''' Returns six values for plan P, age A and term T, as rates per thousand of BSA: annual,
    ''' half-yearly, quarterly and monthly extra premium, then single extra premium, then the rate
    ''' used. Slots that do not apply to the plan hold 0. The result is Nothing when P is in none of
    ''' the result branches below, and this includes 818 with PPT below 1, so callers must check for
    ''' Nothing before indexing.
    ''' </summary>
    Public Shared Function AgeExraAll(ByVal P As Integer, ByVal A As Integer, ByVal T As Integer, _
                                                ByVal BSA As Integer, ByVal PPT As Integer) As Double()
        ' AgeSE stays Nothing unless one of the result branches further down assigns an array.
        ' This is how an unsupported code reaches the caller as Nothing rather than as an array of
        ' zeros.
        Dim AgeSE As Double() = Nothing
        ' The four installment amounts and the single amount start at 0. Each is overwritten only
        ' inside the result branch that uses it, and the slots a branch does not compute are
        ' written into its array as a literal 0 rather than read from these variables.
        Dim AgeWRBC As Double = 0
        Dim AgePLAT As Double = 0
        Dim AgePotPump As Double = 0
        Dim AgeBone As Double = 0
        Dim AgeSingle As Double = 0
        ' Inside this function the name AgeExtra means this local Double, not the enclosing class,
        ' so the shared lookups are called by their own names. It starts at 0. That 0 is what
        ' survives when no lookup branch matches, and the floor further down then raises it to
        ' 1.5.
        Dim AgeExtra As Double = 0


        ' Each test is a separate If rather than ElseIf. Since P holds one code, at most one
        ' lookup assigns a rate, and the two 818 tests cannot both hold.
        If P = 814 Then
            ' AE814 declares no return type, so its result comes back as Object and is converted
            ' to Double by this assignment. Every lookup call in this function passes only A and
            ' T, never BSA or PPT.
            AgeExtra = AE814(A, T)
        End If
        ' 814, 827, 830, 832, 834, 836 and 838 all read the AE814 table, so a change to that table
        ' reprices every one of these plans.
        If P = 836 Then 'ใช้เทียบเท่า 814
            AgeExtra = AE814(A, T)
        End If
        If P = 827 Then 'ใช้เทียบเท่า 814
            AgeExtra = AE814(A, T)
        End If
        If P = 830 Then 'ใช้เทียบเท่า 814
            AgeExtra = AE814(A, T)
        End If
        If P = 832 Then
            AgeExtra = AE814(A, T)
        End If
        If P = 834 Then
            AgeExtra = AE814(A, T)
        End If

        If P = 815 Then
            ' 815 reads its own table but appears in the installment result list, so its rate
            ' fills slots 0 to 3 rather than slot 4.
            AgeExtra = AE815(A, T)
        End If
        ' 826 shares the AE816 table with 816 and goes to the single-premium result in the same
        ' way.
        If P = 826 Then
            AgeExtra = AE816(A, T)
        End If
        If P = 816 Then
            AgeExtra = AE816(A, T)
        End If
        If P = 817 Then
            ' 817 appears only in the single-premium result list, so whatever AE817 returns ends
            ' up in slot 4, with slots 0 to 3 set to 0.
            AgeExtra = AE817(A, T)
        End If

        ' 818 is the only code whose table and result layout depend on PPT. More than one payment
        ' uses AE818 and the installment slots, and exactly one payment uses AE818S and the single
        ' slot. PPT is ignored for every other code.
        If P = 818 And PPT > 1 Then
            ' The condition uses And, not AndAlso, so both comparisons are always evaluated. With
            ' two plain integer comparisons this changes nothing in the outcome.
            AgeExtra = AE818(A, T)
        End If
        If P = 818 And PPT = 1 Then
            ' For code 818 the same A and T can yield different rates, depending only on whether
            ' PPT is exactly 1, because AE818S replaces AE818 here.
            AgeExtra = AE818S(A, T)
        End If

        If P = 820 Then
            ' 820, 821, 822 and 823 each read their own table, and all four appear in the
            ' installment result list.
            AgeExtra = AE820(A, T)
        End If
        If P = 821 Then
            AgeExtra = AE821(A, T)
        End If
        If P = 822 Then
            AgeExtra = AE822(A, T)
        End If
        If P = 823 Then
            AgeExtra = AE823(A, T)
        End If

        If P = 833 Then
            ' 833 has its own table but shares the installment result layout with the codes that
            ' read AE814.
            AgeExtra = AE833(A, T)
        End If
        If P = 838 Then
            ' 838 is tested here, after 833, rather than beside the other AE814 codes. The tests
            ' are independent, so its position does not change the result.
            AgeExtra = AE814(A, T)
        End If
        ' This runs after every lookup and before any amount is worked out, so every amount uses
        ' the floored rate. A code with no lookup branch, such as 831, keeps the starting 0 and so
        ' is always priced at 1.5.
        If AgeExtra < 1.5 Then
            ' A rate below 1.5, for example 1.2, becomes 1.5 and every amount is computed from
            ' 1.5. Slot 5 of the result then reports 1.5, so the caller sees the floored rate and
            ' not the table's own value.
            AgeExtra = 1.5
        End If


        ' This list, the single-premium list and the lookup branches above must be kept in step. A
        ' code added to a lookup but to neither result list returns Nothing.
        If P = 814 Or P = 815 Or P = 820 Or P = 821 Or P = 822 Or P = 823 _
            Or P = 827 Or P = 830 Or P = 832 Or P = 833 Or P = 834 _
            Or P = 836 Or P = 838 Then
            ' Math.Round with no mode argument rounds halves to the even number. Each mode is
            ' rounded from the unrounded product, not from the annual figure, so the modes need
            ' not add up. For example, BSA 100000 at rate 1.5 gives 150 a year, 75 half-yearly,
            ' 37.5 rounded to 38 quarterly and 12.5 rounded to 12 monthly, and twelve payments of
            ' 12 make 144, not 150.
            AgeWRBC = Math.Round(BSA * AgeExtra / 1000)
            ' BSA is Integer and AgeExtra is Double, so the product and the division are done in
            ' Double and do not hit Integer overflow for a large BSA.
            AgePLAT = Math.Round(BSA * AgeExtra / 2000)
            ' Math.Round returns a Double with no fractional part, so each slot holds a whole
            ' amount stored as a Double. A BSA of 0 gives zeros, and a negative BSA gives negative
            ' amounts, with no error raised.
            AgePotPump = Math.Round(BSA * AgeExtra / 4000)
            ' Worked example: code 814 with A 57 and T 5 reads 1.8 from AE814. BSA 120000 then
            ' gives 216000 divided by 1000, 2000, 4000 and 12000, that is 216, 108, 54 and exactly
            ' 18.
            AgeBone = Math.Round(BSA * AgeExtra / 12000)
            ' The slot order is annual, half-yearly, quarterly, monthly, single, rate. Slot 4 is
            ' always 0 on this path, while the single-premium branches below leave slots 0 to 3 at
            ' 0 instead. The literal 0 widens to Double because the array is inferred as Double().
            AgeSE = {AgeWRBC, AgePLAT, AgePotPump, AgeBone, 0, AgeExtra}
        End If

        ' Single-premium plans fill only slot 4, and they use the same divisor of 1000 as the
        ' annual amount.
        If P = 816 Or P = 817 Or P = 826 Or P = 831 Then
            ' Worked example: 831 has no lookup branch, so its rate is the floored 1.5. BSA 100000
            ' gives 150000 divided by 1000, so the result is {0, 0, 0, 0, 150, 1.5}.
            AgeSingle = Math.Round(BSA * AgeExtra / 1000)
            ' Each result branch builds a new array and replaces AgeSE. The code lists of the
            ' result branches do not overlap, and the 818 branches split on PPT, so at most one
            ' assignment happens per call.
            AgeSE = {0, 0, 0, 0, AgeSingle, AgeExtra}
        End If
        ' The two 818 result branches repeat the conditions of the two 818 lookup branches word
        ' for word. If only one pair of conditions were changed, 818 could be priced from one
        ' table but laid out by the other rule.
        If P = 818 And PPT > 1 Then
            ' This arithmetic matches the shared installment branch and exists separately only
            ' because 818 needs the extra PPT test. Any change to the divisors or the rounding has
            ' to be made in both places to keep the plans consistent.
            AgeWRBC = Math.Round(BSA * AgeExtra / 1000)
            AgePLAT = Math.Round(BSA * AgeExtra / 2000)
            AgePotPump = Math.Round(BSA * AgeExtra / 4000)
            AgeBone = Math.Round(BSA * AgeExtra / 12000)
            AgeSE = {AgeWRBC, AgePLAT, AgePotPump, AgeBone, 0, AgeExtra}
        End If
        If P = 818 And PPT = 1 Then
            ' The single premium for 818 uses the AE818S rate with the divisor 1000, so it equals
            ' what the annual amount would be at that same rate.
            AgeSingle = Math.Round(BSA * AgeExtra / 1000)
            AgeSE = {0, 0, 0, 0, AgeSingle, AgeExtra}
        End If
        ' Whenever the result is not Nothing, it has exactly six elements, indexed 0 to 5, and the
        ' rate sits in index 5.
        Return AgeSE

    End Function


    ''' <summary>
    ''' Gives the rate per thousand for age A and term T from the pairs listed below. With no As
    ''' clause the return type is Object, and AgeExraAll converts it back to Double on assignment.
    ''' Any pair not listed returns 1.5, and this includes every age outside 40 to 73 and every term
    ''' outside 2 to 35. For example, A 45 and T 24 give 1.65, which on BSA 200000 is an annual
    ''' extra of 330.
    ''' </summary>
    Public Shared Function AE814(ByVal A As Integer, ByVal T As Integer)
        ' 1.5 is both the default here and the floor in AgeExraAll, and no value listed below is
        ' lower, so the floor never changes a rate taken from this table.
        Dim AgeExtra As Double = 1.5
        ' Each pair is tested with its own If rather than ElseIf, so all tests run and the last
        ' matching line wins. A new pair must not repeat an existing one, or the later value
        ' silently replaces the earlier one.
        If A = 49 And T = 14 Then
            ' The first ten pairs all set 1.5, the same as the default. For these pairs the result
            ' is numerically the same as for an unlisted pair.
            AgeExtra = 1.5
        End If
        If A = 44 And T = 24 Then
            AgeExtra = 1.5
        End If
        If A = 42 And T = 29 Then
            AgeExtra = 1.5
        End If
        If A = 45 And T = 22 Then
            AgeExtra = 1.5
        End If
        If A = 53 And T = 7 Then
            AgeExtra = 1.5
        End If
        If A = 50 And T = 12 Then
            AgeExtra = 1.5
        End If
        ' Age 40 is listed only for terms 34 and 35, at 1.5 and 1.55. Any other term at age 40
        ' returns the default 1.5.
        If A = 40 And T = 34 Then
            AgeExtra = 1.5
        End If
        If A = 52 And T = 9 Then
            AgeExtra = 1.5
        End If
        If A = 43 And T = 26 Then
            AgeExtra = 1.5
        End If
        If A = 41 And T = 31 Then
            AgeExtra = 1.5
        End If
        ' From here the groups rise mostly in steps of 0.05, and the whole list is ordered by rate
        ' rather than by age or term. To find or change an entry, search for its A and T together.
        If A = 54 And T = 6 Then
            AgeExtra = 1.55
        End If
        If A = 44 And T = 25 Then
            AgeExtra = 1.55
        End If
        If A = 45 And T = 23 Then
            AgeExtra = 1.55
        End If
        If A = 43 And T = 27 Then
            AgeExtra = 1.55
        End If
        If A = 46 And T = 20 Then
            AgeExtra = 1.55
        End If
        If A = 56 And T = 4 Then
            AgeExtra = 1.55
        End If
        If A = 57 And T = 3 Then
            AgeExtra = 1.55
        End If
        If A = 50 And T = 13 Then
            AgeExtra = 1.55
        End If
        If A = 48 And T = 16 Then
            AgeExtra = 1.55
        End If
        If A = 53 And T = 8 Then
            AgeExtra = 1.55
        End If
        If A = 40 And T = 35 Then
            AgeExtra = 1.55
        End If
        If A = 47 And T = 18 Then
            AgeExtra = 1.55
        End If
        If A = 51 And T = 11 Then
            AgeExtra = 1.55
        End If
        If A = 55 And T = 5 Then
            AgeExtra = 1.55
        End If
        If A = 41 And T = 32 Then
            AgeExtra = 1.55
        End If
        ' A 60 and T 2 gives 1.55. On BSA 100000 the annual extra is 155. The monthly extra is
        ' 155000 divided by 12000, about 12.92, which rounds to 13.
        If A = 60 And T = 2 Then
            AgeExtra = 1.55
        End If
        If A = 46 And T = 21 Then
            AgeExtra = 1.6
        End If
        If A = 52 And T = 10 Then
            AgeExtra = 1.6
        End If
        If A = 43 And T = 28 Then
            AgeExtra = 1.6
        End If
        If A = 51 And T = 12 Then
            AgeExtra = 1.6
        End If
        If A = 41 And T = 33 Then
            AgeExtra = 1.6
        End If
        If A = 49 And T = 15 Then
            AgeExtra = 1.6
        End If
        If A = 47 And T = 19 Then
            AgeExtra = 1.6
        End If
        If A = 54 And T = 7 Then
            AgeExtra = 1.6
        End If
        If A = 44 And T = 26 Then
            AgeExtra = 1.6
        End If
        If A = 42 And T = 30 Then
            AgeExtra = 1.6
        End If
        If A = 48 And T = 17 Then
            AgeExtra = 1.6
        End If
        If A = 45 And T = 24 Then
            AgeExtra = 1.65
        End If
        ' Term 2 is listed only for ages 60 to 73, and its rate climbs with age: 1.55 at 60, 1.65
        ' at 61, 1.8 at 62, and so on up to 4.65 at 73.
        If A = 61 And T = 2 Then
            AgeExtra = 1.65
        End If
        If A = 58 And T = 3 Then
            AgeExtra = 1.65
        End If
        If A = 41 And T = 34 Then
            AgeExtra = 1.65
        End If
        If A = 53 And T = 9 Then
            AgeExtra = 1.65
        End If
        If A = 50 And T = 14 Then
            AgeExtra = 1.65
        End If
        If A = 42 And T = 31 Then
            AgeExtra = 1.65
        End If
        If A = 43 And T = 29 Then
            AgeExtra = 1.65
        End If
        If A = 46 And T = 22 Then
            AgeExtra = 1.65
        End If
        If A = 55 And T = 6 Then
            AgeExtra = 1.65
        End If
        If A = 49 And T = 16 Then
            AgeExtra = 1.7
        End If
        If A = 46 And T = 23 Then
            AgeExtra = 1.7
        End If
        If A = 47 And T = 20 Then
            AgeExtra = 1.7
        End If
        If A = 45 And T = 25 Then
            AgeExtra = 1.7
        End If
        If A = 42 And T = 32 Then
            AgeExtra = 1.7
        End If
        If A = 54 And T = 8 Then
            AgeExtra = 1.7
        End If
        If A = 52 And T = 11 Then
            AgeExtra = 1.7
        End If
        If A = 56 And T = 5 Then
            AgeExtra = 1.7
        End If
        If A = 57 And T = 4 Then
            AgeExtra = 1.7
        End If
        If A = 48 And T = 18 Then
            AgeExtra = 1.7
        End If
        If A = 51 And T = 13 Then
            AgeExtra = 1.7
        End If
        If A = 43 And T = 30 Then
            AgeExtra = 1.7
        End If
        If A = 44 And T = 27 Then
            AgeExtra = 1.7
        End If
        If A = 47 And T = 21 Then
            AgeExtra = 1.75
        End If
        If A = 48 And T = 19 Then
            AgeExtra = 1.75
        End If
        If A = 45 And T = 26 Then
            AgeExtra = 1.75
        End If
        If A = 53 And T = 10 Then
            AgeExtra = 1.75
        End If
        If A = 55 And T = 7 Then
            AgeExtra = 1.75
        End If
        If A = 44 And T = 28 Then
            AgeExtra = 1.75
        End If
        If A = 50 And T = 15 Then
            AgeExtra = 1.75
        End If
        If A = 49 And T = 17 Then
            AgeExtra = 1.75
        End If
        If A = 52 And T = 12 Then
            AgeExtra = 1.75
        End If
        If A = 42 And T = 33 Then
            AgeExtra = 1.75
        End If
        If A = 57 And T = 5 Then
            AgeExtra = 1.8
        End If
        If A = 46 And T = 24 Then
            AgeExtra = 1.8
        End If
        If A = 44 And T = 29 Then
            AgeExtra = 1.8
        End If
        If A = 56 And T = 6 Then
            AgeExtra = 1.8
        End If
        If A = 43 And T = 31 Then
            AgeExtra = 1.8
        End If
        If A = 62 And T = 2 Then
            AgeExtra = 1.8
        End If
        If A = 59 And T = 3 Then
            AgeExtra = 1.8
        End If
        If A = 54 And T = 9 Then
            AgeExtra = 1.8
        End If
        If A = 47 And T = 22 Then
            AgeExtra = 1.8
        End If
        If A = 51 And T = 14 Then
            AgeExtra = 1.8
        End If
        If A = 43 And T = 32 Then
            AgeExtra = 1.85
        End If
        If A = 49 And T = 18 Then
            AgeExtra = 1.85
        End If
        If A = 55 And T = 8 Then
            AgeExtra = 1.85
        End If
        If A = 58 And T = 4 Then
            AgeExtra = 1.85
        End If
        If A = 46 And T = 25 Then
            AgeExtra = 1.85
        End If
        If A = 44 And T = 30 Then
            AgeExtra = 1.85
        End If
        If A = 52 And T = 13 Then
            AgeExtra = 1.85
        End If
        If A = 50 And T = 16 Then
            AgeExtra = 1.85
        End If
        If A = 48 And T = 20 Then
            AgeExtra = 1.85
        End If
        If A = 53 And T = 11 Then
            AgeExtra = 1.85
        End If
        If A = 45 And T = 27 Then
            AgeExtra = 1.85
        End If
        If A = 45 And T = 28 Then
            AgeExtra = 1.9
        End If
        If A = 49 And T = 19 Then
            AgeExtra = 1.9
        End If
        If A = 50 And T = 17 Then
            AgeExtra = 1.9
        End If
        If A = 48 And T = 21 Then
            AgeExtra = 1.9
        End If
        If A = 47 And T = 23 Then
            AgeExtra = 1.9
        End If
        If A = 51 And T = 15 Then
            AgeExtra = 1.9
        End If
        If A = 56 And T = 7 Then
            AgeExtra = 1.9
        End If
        If A = 53 And T = 12 Then
            AgeExtra = 1.9
        End If
        If A = 54 And T = 10 Then
            AgeExtra = 1.9
        End If
        If A = 44 And T = 31 Then
            AgeExtra = 1.95
        End If
        If A = 58 And T = 5 Then
            AgeExtra = 1.95
        End If
        If A = 46 And T = 26 Then
            AgeExtra = 1.95
        End If
        If A = 57 And T = 6 Then
            AgeExtra = 1.95
        End If
        If A = 45 And T = 29 Then
            AgeExtra = 1.95
        End If
        If A = 63 And T = 2 Then
            AgeExtra = 1.95
        End If
        If A = 52 And T = 14 Then
            AgeExtra = 1.95
        End If
        ' Within age 60 the rate climbs with the term. T 2 gives 1.55, T 3 gives 1.95, T 4 gives
        ' 2.15 and T 5 gives 2.3, rising to 4.05 at T 15.
        If A = 60 And T = 3 Then
            AgeExtra = 1.95
        End If
        If A = 55 And T = 9 Then
            AgeExtra = 1.95
        End If
        If A = 47 And T = 24 Then
            AgeExtra = 1.95
        End If
        If A = 46 And T = 27 Then
            AgeExtra = 2
        End If
        If A = 48 And T = 22 Then
            AgeExtra = 2
        End If
        If A = 56 And T = 8 Then
            AgeExtra = 2
        End If
        If A = 59 And T = 4 Then
            AgeExtra = 2
        End If
        If A = 53 And T = 13 Then
            AgeExtra = 2
        End If
        If A = 54 And T = 11 Then
            AgeExtra = 2
        End If
        If A = 50 And T = 18 Then
            AgeExtra = 2
        End If
        If A = 51 And T = 16 Then
            AgeExtra = 2
        End If
        If A = 49 And T = 20 Then
            AgeExtra = 2
        End If
        If A = 48 And T = 23 Then
            AgeExtra = 2.05
        End If
        If A = 45 And T = 30 Then
            AgeExtra = 2.05
        End If
        If A = 47 And T = 25 Then
            AgeExtra = 2.05
        End If
        If A = 55 And T = 10 Then
            AgeExtra = 2.05
        End If
        If A = 57 And T = 7 Then
            AgeExtra = 2.05
        End If
        If A = 58 And T = 6 Then
            AgeExtra = 2.1
        End If
        If A = 53 And T = 14 Then
            AgeExtra = 2.1
        End If
        If A = 50 And T = 19 Then
            AgeExtra = 2.1
        End If
        If A = 54 And T = 12 Then
            AgeExtra = 2.1
        End If
        If A = 46 And T = 28 Then
            AgeExtra = 2.1
        End If
        If A = 56 And T = 9 Then
            AgeExtra = 2.1
        End If
        If A = 52 And T = 15 Then
            AgeExtra = 2.1
        End If
        If A = 64 And T = 2 Then
            AgeExtra = 2.1
        End If
        If A = 47 And T = 26 Then
            AgeExtra = 2.1
        End If
        If A = 49 And T = 21 Then
            AgeExtra = 2.1
        End If
        If A = 51 And T = 17 Then
            AgeExtra = 2.1
        End If
        If A = 61 And T = 3 Then
            AgeExtra = 2.1
        End If
        If A = 48 And T = 24 Then
            AgeExtra = 2.15
        End If
        If A = 60 And T = 4 Then
            AgeExtra = 2.15
        End If
        If A = 59 And T = 5 Then
            AgeExtra = 2.15
        End If
        If A = 57 And T = 8 Then
            AgeExtra = 2.15
        End If
        If A = 55 And T = 11 Then
            AgeExtra = 2.15
        End If
        If A = 46 And T = 29 Then
            AgeExtra = 2.15
        End If
        If A = 49 And T = 22 Then
            AgeExtra = 2.15
        End If
        If A = 54 And T = 13 Then
            AgeExtra = 2.2
        End If
        If A = 52 And T = 16 Then
            AgeExtra = 2.2
        End If
        If A = 50 And T = 20 Then
            AgeExtra = 2.2
        End If
        If A = 56 And T = 10 Then
            AgeExtra = 2.2
        End If
        ' A 58 and T 7 gives 2.2. On BSA 60000 this yields 132 a year, 66 half-yearly, 33
        ' quarterly and 11 monthly, all without a rounding tie.
        If A = 58 And T = 7 Then
            AgeExtra = 2.2
        End If
        If A = 47 And T = 27 Then
            AgeExtra = 2.2
        End If
        If A = 48 And T = 25 Then
            AgeExtra = 2.2
        End If
        If A = 51 And T = 18 Then
            AgeExtra = 2.2
        End If
        If A = 49 And T = 23 Then
            AgeExtra = 2.25
        End If
        If A = 50 And T = 21 Then
            AgeExtra = 2.25
        End If
        If A = 59 And T = 6 Then
            AgeExtra = 2.25
        End If
        If A = 62 And T = 3 Then
            AgeExtra = 2.25
        End If
        If A = 53 And T = 15 Then
            AgeExtra = 2.25
        End If
        If A = 55 And T = 12 Then
            AgeExtra = 2.25
        End If
        If A = 47 And T = 28 Then
            AgeExtra = 2.25
        End If
        If A = 57 And T = 9 Then
            AgeExtra = 2.3
        End If
        If A = 65 And T = 2 Then
            AgeExtra = 2.3
        End If
        If A = 60 And T = 5 Then
            AgeExtra = 2.3
        End If
        If A = 61 And T = 4 Then
            AgeExtra = 2.3
        End If
        If A = 52 And T = 17 Then
            AgeExtra = 2.3
        End If
        If A = 54 And T = 14 Then
            AgeExtra = 2.3
        End If
        If A = 51 And T = 19 Then
            AgeExtra = 2.3
        End If
        If A = 48 And T = 26 Then
            AgeExtra = 2.3
        End If
        If A = 56 And T = 11 Then
            AgeExtra = 2.35
        End If
        If A = 50 And T = 22 Then
            AgeExtra = 2.35
        End If
        If A = 49 And T = 24 Then
            AgeExtra = 2.35
        End If
        If A = 55 And T = 13 Then
            AgeExtra = 2.35
        End If
        If A = 58 And T = 8 Then
            AgeExtra = 2.35
        End If
        If A = 52 And T = 18 Then
            AgeExtra = 2.4
        End If
        If A = 51 And T = 20 Then
            AgeExtra = 2.4
        End If
        If A = 48 And T = 27 Then
            AgeExtra = 2.4
        End If
        If A = 53 And T = 16 Then
            AgeExtra = 2.4
        End If
        If A = 49 And T = 25 Then
            AgeExtra = 2.4
        End If
        If A = 59 And T = 7 Then
            AgeExtra = 2.4
        End If
        If A = 57 And T = 10 Then
            AgeExtra = 2.4
        End If
        If A = 58 And T = 9 Then
            AgeExtra = 2.45
        End If
        If A = 54 And T = 15 Then
            AgeExtra = 2.45
        End If
        If A = 60 And T = 6 Then
            AgeExtra = 2.45
        End If
        If A = 63 And T = 3 Then
            AgeExtra = 2.45
        End If
        If A = 51 And T = 21 Then
            AgeExtra = 2.45
        End If
        If A = 56 And T = 12 Then
            AgeExtra = 2.45
        End If
        If A = 50 And T = 23 Then
            AgeExtra = 2.45
        End If
        If A = 53 And T = 17 Then
            AgeExtra = 2.5
        End If
        If A = 49 And T = 26 Then
            AgeExtra = 2.5
        End If
        If A = 55 And T = 14 Then
            AgeExtra = 2.5
        End If
        If A = 52 And T = 19 Then
            AgeExtra = 2.5
        End If
        If A = 66 And T = 2 Then
            AgeExtra = 2.5
        End If
        If A = 62 And T = 4 Then
            AgeExtra = 2.5
        End If
        If A = 61 And T = 5 Then
            AgeExtra = 2.5
        End If
        If A = 51 And T = 22 Then
            AgeExtra = 2.55
        End If
        If A = 57 And T = 11 Then
            AgeExtra = 2.55
        End If
        If A = 59 And T = 8 Then
            AgeExtra = 2.55
        End If
        If A = 56 And T = 13 Then
            AgeExtra = 2.55
        End If
        If A = 50 And T = 24 Then
            AgeExtra = 2.55
        End If
        If A = 52 And T = 20 Then
            AgeExtra = 2.6
        End If
        If A = 60 And T = 7 Then
            AgeExtra = 2.6
        End If
        If A = 54 And T = 16 Then
            AgeExtra = 2.6
        End If
        If A = 53 And T = 18 Then
            AgeExtra = 2.6
        End If
        ' T 25 is the longest term listed at age 50, where A plus T is 75, and age 50 starts at T
        ' 12. On BSA 100000 the rate 2.6 gives 260, 130, 65, and 21.67 rounded to 22.
        If A = 50 And T = 25 Then
            AgeExtra = 2.6
        End If
        If A = 58 And T = 10 Then
            AgeExtra = 2.6
        End If
        If A = 51 And T = 23 Then
            AgeExtra = 2.65
        End If
        If A = 64 And T = 3 Then
            AgeExtra = 2.65
        End If
        If A = 61 And T = 6 Then
            AgeExtra = 2.65
        End If
        If A = 57 And T = 12 Then
            AgeExtra = 2.65
        End If
        If A = 62 And T = 5 Then
            AgeExtra = 2.7
        End If
        If A = 53 And T = 19 Then
            AgeExtra = 2.7
        End If
        If A = 55 And T = 15 Then
            AgeExtra = 2.7
        End If
        If A = 56 And T = 14 Then
            AgeExtra = 2.7
        End If
        If A = 63 And T = 4 Then
            AgeExtra = 2.7
        End If
        If A = 54 And T = 17 Then
            AgeExtra = 2.7
        End If
        If A = 67 And T = 2 Then
            AgeExtra = 2.7
        End If
        If A = 52 And T = 21 Then
            AgeExtra = 2.7
        End If
        If A = 59 And T = 9 Then
            AgeExtra = 2.7
        End If
        If A = 60 And T = 8 Then
            AgeExtra = 2.75
        End If
        If A = 58 And T = 11 Then
            AgeExtra = 2.75
        End If
        If A = 51 And T = 24 Then
            AgeExtra = 2.75
        End If
        If A = 53 And T = 20 Then
            AgeExtra = 2.8
        End If
        If A = 52 And T = 22 Then
            AgeExtra = 2.8
        End If
        If A = 59 And T = 10 Then
            AgeExtra = 2.8
        End If
        If A = 61 And T = 7 Then
            AgeExtra = 2.8
        End If
        If A = 54 And T = 18 Then
            AgeExtra = 2.8
        End If
        If A = 55 And T = 16 Then
            AgeExtra = 2.8
        End If
        If A = 57 And T = 13 Then
            AgeExtra = 2.8
        End If
        ' No pair in the list carries 2.85, so the groups jump from 2.8 straight to 2.9. Other
        ' steps, such as 4.3, are skipped further down as well.
        If A = 57 And T = 14 Then
            AgeExtra = 2.9
        End If
        If A = 53 And T = 21 Then
            AgeExtra = 2.9
        End If
        If A = 52 And T = 23 Then
            AgeExtra = 2.9
        End If
        If A = 55 And T = 17 Then
            AgeExtra = 2.9
        End If
        If A = 62 And T = 6 Then
            AgeExtra = 2.9
        End If
        If A = 58 And T = 12 Then
            AgeExtra = 2.9
        End If
        If A = 56 And T = 15 Then
            AgeExtra = 2.9
        End If
        If A = 65 And T = 3 Then
            AgeExtra = 2.9
        End If
        If A = 60 And T = 9 Then
            AgeExtra = 2.9
        End If
        If A = 59 And T = 11 Then
            AgeExtra = 2.95
        End If
        If A = 68 And T = 2 Then
            AgeExtra = 2.95
        End If
        If A = 64 And T = 4 Then
            AgeExtra = 2.95
        End If
        If A = 54 And T = 19 Then
            AgeExtra = 2.95
        End If
        If A = 63 And T = 5 Then
            AgeExtra = 2.95
        End If
        ' 3 is written without decimals but is stored in the Double as 3.0. On BSA 100000 it gives
        ' 300, 150, 75 and 25. At age 53, T 22 is the longest listed term.
        If A = 53 And T = 22 Then
            AgeExtra = 3
        End If
        If A = 61 And T = 8 Then
            AgeExtra = 3
        End If
        If A = 58 And T = 13 Then
            AgeExtra = 3
        End If
        If A = 60 And T = 10 Then
            AgeExtra = 3.05
        End If
        If A = 55 And T = 18 Then
            AgeExtra = 3.05
        End If
        If A = 56 And T = 16 Then
            AgeExtra = 3.05
        End If
        If A = 62 And T = 7 Then
            AgeExtra = 3.05
        End If
        If A = 54 And T = 20 Then
            AgeExtra = 3.05
        End If
        If A = 59 And T = 12 Then
            AgeExtra = 3.1
        End If
        If A = 66 And T = 3 Then
            AgeExtra = 3.15
        End If
        If A = 57 And T = 15 Then
            AgeExtra = 3.15
        End If
        If A = 58 And T = 14 Then
            AgeExtra = 3.15
        End If
        If A = 61 And T = 9 Then
            AgeExtra = 3.15
        End If
        If A = 54 And T = 21 Then
            AgeExtra = 3.15
        End If
        If A = 63 And T = 6 Then
            AgeExtra = 3.15
        End If
        If A = 56 And T = 17 Then
            AgeExtra = 3.15
        End If
        If A = 65 And T = 4 Then
            AgeExtra = 3.2
        End If
        If A = 55 And T = 19 Then
            AgeExtra = 3.2
        End If
        If A = 64 And T = 5 Then
            AgeExtra = 3.2
        End If
        If A = 69 And T = 2 Then
            AgeExtra = 3.25
        End If
        If A = 62 And T = 8 Then
            AgeExtra = 3.25
        End If
        If A = 60 And T = 11 Then
            AgeExtra = 3.25
        End If
        If A = 59 And T = 13 Then
            AgeExtra = 3.3
        End If
        If A = 55 And T = 20 Then
            AgeExtra = 3.3
        End If
        If A = 56 And T = 18 Then
            AgeExtra = 3.3
        End If
        If A = 57 And T = 16 Then
            AgeExtra = 3.3
        End If
        If A = 61 And T = 10 Then
            AgeExtra = 3.35
        End If
        If A = 63 And T = 7 Then
            AgeExtra = 3.35
        End If
        If A = 64 And T = 6 Then
            AgeExtra = 3.4
        End If
        If A = 60 And T = 12 Then
            AgeExtra = 3.4
        End If
        If A = 58 And T = 15 Then
            AgeExtra = 3.4
        End If
        If A = 62 And T = 9 Then
            AgeExtra = 3.45
        End If
        If A = 67 And T = 3 Then
            AgeExtra = 3.45
        End If
        If A = 59 And T = 14 Then
            AgeExtra = 3.45
        End If
        If A = 57 And T = 17 Then
            AgeExtra = 3.45
        End If
        If A = 56 And T = 19 Then
            AgeExtra = 3.45
        End If
        If A = 66 And T = 4 Then
            AgeExtra = 3.5
        End If
        If A = 65 And T = 5 Then
            AgeExtra = 3.5
        End If
        If A = 61 And T = 11 Then
            AgeExtra = 3.5
        End If
        If A = 63 And T = 8 Then
            AgeExtra = 3.55
        End If
        If A = 60 And T = 13 Then
            AgeExtra = 3.55
        End If
        ' A 70 and T 2 gives 3.55. Age 70 is listed for terms 2 to 5 only, ending at 5.5 for T 5.
        If A = 70 And T = 2 Then
            AgeExtra = 3.55
        End If
        If A = 57 And T = 18 Then
            AgeExtra = 3.6
        End If
        If A = 58 And T = 16 Then
            AgeExtra = 3.6
        End If
        If A = 64 And T = 7 Then
            AgeExtra = 3.65
        End If
        If A = 62 And T = 10 Then
            AgeExtra = 3.65
        End If
        If A = 59 And T = 15 Then
            AgeExtra = 3.7
        End If
        If A = 61 And T = 12 Then
            AgeExtra = 3.7
        End If
        If A = 65 And T = 6 Then
            AgeExtra = 3.75
        End If
        If A = 60 And T = 14 Then
            AgeExtra = 3.75
        End If
        If A = 68 And T = 3 Then
            AgeExtra = 3.75
        End If
        If A = 58 And T = 17 Then
            AgeExtra = 3.75
        End If
        If A = 63 And T = 9 Then
            AgeExtra = 3.75
        End If
        If A = 66 And T = 5 Then
            AgeExtra = 3.8
        End If
        If A = 62 And T = 11 Then
            AgeExtra = 3.85
        End If
        If A = 64 And T = 8 Then
            AgeExtra = 3.85
        End If
        If A = 67 And T = 4 Then
            AgeExtra = 3.85
        End If
        If A = 59 And T = 16 Then
            AgeExtra = 3.9
        End If
        If A = 71 And T = 2 Then
            AgeExtra = 3.9
        End If
        If A = 61 And T = 13 Then
            AgeExtra = 3.9
        End If
        If A = 63 And T = 10 Then
            AgeExtra = 3.95
        End If
        ' A 65 and T 7 gives exactly 4. On BSA 30000 that is 120 a year, 60 half-yearly, 30
        ' quarterly and 10 monthly.
        If A = 65 And T = 7 Then
            AgeExtra = 4
        End If
        If A = 62 And T = 12 Then
            AgeExtra = 4.05
        End If
        ' T 15 is the longest term listed at age 60, where A plus T is again 75. Ages 40, 50 and
        ' 73 end the same way, at T 35, 25 and 2. A longer term at any of these ages returns 1.5.
        If A = 60 And T = 15 Then
            AgeExtra = 4.05
        End If
        If A = 64 And T = 9 Then
            AgeExtra = 4.1
        End If
        If A = 69 And T = 3 Then
            AgeExtra = 4.1
        End If
        If A = 66 And T = 6 Then
            AgeExtra = 4.1
        End If
        If A = 61 And T = 14 Then
            AgeExtra = 4.1
        End If
        If A = 67 And T = 5 Then
            AgeExtra = 4.15
        End If
        If A = 63 And T = 11 Then
            AgeExtra = 4.2
        End If
        If A = 68 And T = 4 Then
            AgeExtra = 4.2
        End If
        If A = 62 And T = 13 Then
            AgeExtra = 4.25
        End If
        If A = 65 And T = 8 Then
            AgeExtra = 4.25
        End If
        If A = 72 And T = 2 Then
            AgeExtra = 4.25
        End If
        If A = 64 And T = 10 Then
            AgeExtra = 4.35
        End If
        If A = 66 And T = 7 Then
            AgeExtra = 4.35
        End If
        If A = 63 And T = 12 Then
            AgeExtra = 4.4
        End If
        If A = 67 And T = 6 Then
            AgeExtra = 4.5
        End If
        If A = 65 And T = 9 Then
            AgeExtra = 4.5
        End If
        If A = 70 And T = 3 Then
            AgeExtra = 4.5
        End If
        If A = 64 And T = 11 Then
            AgeExtra = 4.55
        End If
        If A = 68 And T = 5 Then
            AgeExtra = 4.55
        End If
        If A = 69 And T = 4 Then
            AgeExtra = 4.6
        End If
        ' A 73 and T 2 is the only pair listed for age 73. On BSA 240000 the rate 4.65 gives 1116,
        ' 558, 279 and 93, so AgeExraAll returns {1116, 558, 279, 93, 0, 4.65} for an installment
        ' code.
        If A = 73 And T = 2 Then
            AgeExtra = 4.65
        End If
        If A = 66 And T = 8 Then
            AgeExtra = 4.65
        End If
        If A = 65 And T = 10 Then
            AgeExtra = 4.75
        End If
        If A = 67 And T = 7 Then
            AgeExtra = 4.8
        End If
        If A = 68 And T = 6 Then
            AgeExtra = 4.9
        End If
        If A = 66 And T = 9 Then
            AgeExtra = 4.9
        End If
        If A = 71 And T = 3 Then
            AgeExtra = 4.95
        End If
        ' Whole-number rates such as 5 divide evenly. On BSA 48000 the rate 5 gives 240, 120, 60
        ' and 20.
        If A = 69 And T = 5 Then
            AgeExtra = 5
        End If
        If A = 70 And T = 4 Then
            AgeExtra = 5.05
        End If
        If A = 67 And T = 8 Then
            AgeExtra = 5.1
        End If
        If A = 68 And T = 7 Then
            AgeExtra = 5.25
        End If
        If A = 72 And T = 3 Then
            AgeExtra = 5.4
        End If
        If A = 69 And T = 6 Then
            AgeExtra = 5.4
        End If
        If A = 70 And T = 5 Then
            AgeExtra = 5.5
        End If
        ' 5.55 for A 71 and T 4 is the largest rate in the list and sits on the last line. On BSA
        ' 240000 it gives 1332, 666, 333 and 111.
        If A = 71 And T = 4 Then
            AgeExtra = 5.55
        End If
        ' The parentheses do not change the value. The Double is returned boxed as Object because
        ' the function declares no return type.
        Return (AgeExtra)

    End Function

End Class
