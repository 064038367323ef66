' Collects the controls nested under a parent, either all of them or only the combo boxes, by
' walking the control tree recursively. It also rebuilds two shared lookup tables, DAB162 and
' FAB2011, and copies one entry from each into NewSystemDABrate or newsystemFABrate. Each table is
' addressed by a base plus an offset, such as 2000 + 6 or 300 + 40. A caller must run the matching
' routine before reading those shared values. Because each routine reallocates its array with
' ReDim and no Preserve, anything written into that array between calls is discarded on the next
' call.
Partial Module Module8
    Partial Friend NotInheritable Class u

        ''' <summary>
        ''' Returns the combo boxes nested under parent, at any depth, in the same order as
        ''' GetChildControls(parent) lists them.
        ''' </summary>
        Public Shared Function GetChildComboControls(ByVal parent As Control) As ArrayList
            ' The result is built fresh on every call, and the parent itself is never added, only
            ' its descendants.
            Dim result As New ArrayList()
            ' If parent has no child controls, the loop body never runs and an empty list is
            ' returned. A Nothing parent fails here when its Controls collection is read.
            For Each ctrl As Control In parent.Controls
                ' Each combo box is added before its own descendants are searched, so the search
                ' order is depth-first and pre-order.
                If TypeOf ctrl Is ComboBox Then result.Add(ctrl)

                ' The recursion happens for every child, combo box or not. For example, a combo
                ' box inside a Panel is found, and so is a combo box inside a GroupBox inside that
                ' Panel.
                result.AddRange(GetChildComboControls(ctrl))
            Next
            ' The traversal matches GetChildControls, so this list is that list with the non-combo
            ' controls left out. For example, if a parent holds Panel P containing combo C1,
            ' followed by combo C2, GetChildControls gives [P, C1, C2] and this function gives
            ' [C1, C2].
            Return result
        End Function

        ''' <summary>
        ''' Flattens the whole subtree under parent into one list in depth-first pre-order, with
        ''' each control placed just before its own descendants. The parent itself is excluded, and
        ''' a control with no children yields an empty list.
        ''' </summary>
        Public Shared Function GetChildControls(ByVal parent As Control) As ArrayList
            Dim result As New ArrayList()
            For Each ctrl As Control In parent.Controls
                result.Add(ctrl)

                ' Appending the child's whole subtree right after the child keeps siblings in
                ' their Controls collection order, with each sibling's descendants placed between
                ' it and the next sibling.
                result.AddRange(GetChildControls(ctrl))
            Next
            Return result
        End Function

        ''' <summary>
        ''' The value at index par is stored into NewSystemDABrate. Filled entries sit at base +
        ''' offset, with bases 500 to 2500 in steps of 500, and within each base the value falls as
        ''' the offset rises. For example, par = 2006 reads 2000 + 6, so the result is 2.65. For par
        ''' = 2005 there is no assignment, so the result is the element type's default value. An
        ''' index below 0 or above 2601 raises an IndexOutOfRangeException.
        ''' </summary>
        Public Shared Sub GetDAB162(ByVal par)
            ' The upper bound of 2601 covers the highest filled index, 2516. Reallocating also
            ' resets every slot that is not assigned below.
            ReDim DAB162(2601)
            ' The 500 block fills offsets 1 to 3 only.
            DAB162(500 + 1) = 4.65
            DAB162(500 + 2) = 2.55
            DAB162(500 + 3) = 1.7
            ' The 1000 block fills offsets 1, 2, 3, 4 and 6. Offset 5 is left unset, so index 1005
            ' reads the default value.
            DAB162(1000 + 1) = 8.1
            DAB162(1000 + 2) = 4.45
            DAB162(1000 + 3) = 3
            DAB162(1000 + 4) = 2.3
            DAB162(1000 + 6) = 1.7
            ' The 1500 block adds offsets 8 and 10. The gaps at 5, 7 and 9 are unset.
            DAB162(1500 + 1) = 10.7
            DAB162(1500 + 2) = 5.9
            DAB162(1500 + 3) = 4
            DAB162(1500 + 4) = 3.05
            DAB162(1500 + 6) = 2.25
            DAB162(1500 + 8) = 1.75
            DAB162(1500 + 10) = 1.55
            ' The 2000 block extends to offset 12, falling from 12.65 at offset 1 to 1.6 at offset
            ' 12.
            DAB162(2000 + 1) = 12.65
            DAB162(2000 + 2) = 7
            DAB162(2000 + 3) = 4.75
            DAB162(2000 + 4) = 3.65
            DAB162(2000 + 6) = 2.65
            DAB162(2000 + 8) = 2.1
            DAB162(2000 + 10) = 1.85
            DAB162(2000 + 12) = 1.6
            ' The 2500 block is the only one that reaches offset 16. Index 2516 gives 1.45.
            DAB162(2500 + 1) = 14.15
            DAB162(2500 + 2) = 7.85
            DAB162(2500 + 3) = 5.3
            DAB162(2500 + 4) = 4.05
            DAB162(2500 + 6) = 3
            DAB162(2500 + 8) = 2.35
            DAB162(2500 + 10) = 2.05
            DAB162(2500 + 12) = 1.8
            DAB162(2500 + 16) = 1.45

            DAB162(500 + 1) = 4.65
            DAB162(500 + 2) = 2.55
            DAB162(500 + 3) = 1.7
            DAB162(1000 + 1) = 8.1
            DAB162(1000 + 2) = 4.45
            DAB162(1000 + 3) = 3
            DAB162(1000 + 4) = 2.3
            DAB162(1000 + 6) = 1.7
            DAB162(1500 + 1) = 10.7
            DAB162(1500 + 2) = 5.9
            DAB162(1500 + 3) = 4
            DAB162(1500 + 4) = 3.05
            DAB162(1500 + 6) = 2.25
            DAB162(1500 + 8) = 1.75
            DAB162(1500 + 10) = 1.55
            DAB162(2000 + 1) = 12.65
            DAB162(2000 + 2) = 7
            DAB162(2000 + 3) = 4.75
            DAB162(2000 + 4) = 3.65
            DAB162(2000 + 6) = 2.65
            DAB162(2000 + 8) = 2.1
            DAB162(2000 + 10) = 1.85
            DAB162(2000 + 12) = 1.6
            DAB162(2500 + 1) = 14.15
            DAB162(2500 + 2) = 7.85
            DAB162(2500 + 3) = 5.3
            DAB162(2500 + 4) = 4.05
            DAB162(2500 + 6) = 3
            DAB162(2500 + 8) = 2.35
            DAB162(2500 + 10) = 2.05
            DAB162(2500 + 12) = 1.8
            DAB162(2500 + 16) = 1.45

            ' The lookup runs only after the table is fully built, so the result never depends on
            ' any earlier contents of DAB162.
            NewSystemDABrate = DAB162(par)
        End Sub
        ''' <summary>
        ''' The table is rebuilt and the value at index Par is stored into newsystemFABrate. There
        ''' are four blocks at bases 100, 200, 300 and 400, each filled for offsets 15 to 99. Within
        ''' each block the values never decrease as the offset grows, and they stay flat from offset
        ''' 40 on. For example, Par = 230 gives 750 and Par = 315 gives 10. Offsets 0 to 14 and
        ''' indices 500 to 1001 are never set, and Par outside 0 to 1001 raises an
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Shared Sub GetFABrate(ByVal Par)
            ' The bound of 1001 is well above the highest filled index, 499. The reallocation
            ' clears the table, so entries assigned in any order below end up the same.
            ReDim FAB2011(1001)
            ' In the 100 block, offsets 15 to 17 give 0. The value then climbs by 5 up to 35 at
            ' offset 23, then reaches 70, and then rises by 100 per step to 670 at offset 30.
            FAB2011(100 + 15) = 0
            FAB2011(100 + 16) = 0
            FAB2011(100 + 17) = 0
            FAB2011(100 + 18) = 10
            FAB2011(100 + 19) = 15
            FAB2011(100 + 20) = 20
            FAB2011(100 + 21) = 25
            FAB2011(100 + 22) = 30
            FAB2011(100 + 23) = 35
            FAB2011(100 + 24) = 70
            FAB2011(100 + 25) = 170
            FAB2011(100 + 26) = 270
            FAB2011(100 + 27) = 370
            FAB2011(100 + 28) = 470
            FAB2011(100 + 29) = 570
            FAB2011(100 + 30) = 670
            ' From offset 31 the 100 block rises by 150 per step: 800, 950 and so on, up to 2150
            ' at offset 40.
            FAB2011(100 + 31) = 800
            FAB2011(100 + 32) = 950
            FAB2011(100 + 33) = 1100
            FAB2011(100 + 34) = 1250
            FAB2011(100 + 35) = 1400
            FAB2011(100 + 36) = 1550
            FAB2011(100 + 37) = 1700
            FAB2011(100 + 38) = 1850
            FAB2011(100 + 39) = 2000
            ' The 100 block holds at 2150 for every offset from 40 through 99.
            FAB2011(100 + 40) = 2150
            FAB2011(100 + 41) = 2150
            FAB2011(100 + 42) = 2150
            FAB2011(100 + 43) = 2150
            FAB2011(100 + 44) = 2150
            FAB2011(100 + 45) = 2150
            FAB2011(100 + 46) = 2150
            FAB2011(100 + 47) = 2150
            FAB2011(100 + 48) = 2150
            FAB2011(100 + 49) = 2150
            FAB2011(100 + 50) = 2150
            FAB2011(100 + 51) = 2150
            FAB2011(100 + 52) = 2150
            FAB2011(100 + 53) = 2150
            FAB2011(100 + 54) = 2150
            FAB2011(100 + 55) = 2150
            FAB2011(100 + 56) = 2150
            FAB2011(100 + 57) = 2150
            FAB2011(100 + 58) = 2150
            FAB2011(100 + 59) = 2150
            FAB2011(100 + 60) = 2150
            FAB2011(100 + 61) = 2150
            FAB2011(100 + 62) = 2150
            FAB2011(100 + 63) = 2150
            FAB2011(100 + 64) = 2150
            FAB2011(100 + 65) = 2150
            FAB2011(100 + 66) = 2150
            FAB2011(100 + 67) = 2150
            FAB2011(100 + 68) = 2150
            FAB2011(100 + 69) = 2150
            FAB2011(100 + 70) = 2150
            FAB2011(100 + 71) = 2150
            FAB2011(100 + 72) = 2150
            FAB2011(100 + 73) = 2150
            FAB2011(100 + 74) = 2150
            FAB2011(100 + 75) = 2150
            FAB2011(100 + 76) = 2150
            FAB2011(100 + 77) = 2150
            FAB2011(100 + 78) = 2150
            FAB2011(100 + 79) = 2150
            FAB2011(100 + 80) = 2150
            FAB2011(100 + 81) = 2150
            FAB2011(100 + 82) = 2150
            FAB2011(100 + 83) = 2150
            FAB2011(100 + 84) = 2150
            FAB2011(100 + 85) = 2150
            FAB2011(100 + 86) = 2150
            FAB2011(100 + 87) = 2150
            FAB2011(100 + 88) = 2150
            FAB2011(100 + 89) = 2150
            FAB2011(100 + 90) = 2150
            FAB2011(100 + 91) = 2150
            FAB2011(100 + 92) = 2150
            FAB2011(100 + 93) = 2150
            FAB2011(100 + 94) = 2150
            FAB2011(100 + 95) = 2150
            FAB2011(100 + 96) = 2150
            FAB2011(100 + 97) = 2150
            FAB2011(100 + 98) = 2150
            FAB2011(100 + 99) = 2150
            ' The 200 block gives 0 at offsets 15 and 16. It then runs 10, 15, 20, 25, 30, 50, 100
            ' and 150, then rises by 100 per step from 250 at offset 25 to 750 at offset 30.
            FAB2011(200 + 15) = 0
            FAB2011(200 + 16) = 0
            FAB2011(200 + 17) = 10
            FAB2011(200 + 18) = 15
            FAB2011(200 + 19) = 20
            FAB2011(200 + 20) = 25
            FAB2011(200 + 21) = 30
            FAB2011(200 + 22) = 50
            FAB2011(200 + 23) = 100
            FAB2011(200 + 24) = 150
            FAB2011(200 + 25) = 250
            FAB2011(200 + 26) = 350
            FAB2011(200 + 27) = 450
            FAB2011(200 + 28) = 550
            FAB2011(200 + 29) = 650
            FAB2011(200 + 30) = 750
            ' From offset 31 the 200 block rises by 150 per step to 2100 at offset 39.
            FAB2011(200 + 31) = 900
            FAB2011(200 + 32) = 1050
            FAB2011(200 + 33) = 1200
            FAB2011(200 + 34) = 1350
            FAB2011(200 + 35) = 1500
            FAB2011(200 + 36) = 1650
            FAB2011(200 + 37) = 1800
            FAB2011(200 + 38) = 1950
            FAB2011(200 + 39) = 2100
            ' At offset 40 the 200 block jumps by 400 to 2500 and stays there through offset 99.
            FAB2011(200 + 40) = 2500
            FAB2011(200 + 41) = 2500
            FAB2011(200 + 42) = 2500
            FAB2011(200 + 43) = 2500
            FAB2011(200 + 44) = 2500
            FAB2011(200 + 45) = 2500
            FAB2011(200 + 46) = 2500
            FAB2011(200 + 47) = 2500
            FAB2011(200 + 48) = 2500
            FAB2011(200 + 49) = 2500
            FAB2011(200 + 50) = 2500
            FAB2011(200 + 51) = 2500
            FAB2011(200 + 52) = 2500
            FAB2011(200 + 53) = 2500
            FAB2011(200 + 54) = 2500
            FAB2011(200 + 55) = 2500
            FAB2011(200 + 56) = 2500
            FAB2011(200 + 57) = 2500
            FAB2011(200 + 58) = 2500
            FAB2011(200 + 59) = 2500
            FAB2011(200 + 60) = 2500
            FAB2011(200 + 61) = 2500
            FAB2011(200 + 62) = 2500
            FAB2011(200 + 63) = 2500
            FAB2011(200 + 64) = 2500
            FAB2011(200 + 65) = 2500
            FAB2011(200 + 66) = 2500
            FAB2011(200 + 67) = 2500
            FAB2011(200 + 68) = 2500
            FAB2011(200 + 69) = 2500
            FAB2011(200 + 70) = 2500
            FAB2011(200 + 71) = 2500
            FAB2011(200 + 72) = 2500
            FAB2011(200 + 73) = 2500
            FAB2011(200 + 74) = 2500
            FAB2011(200 + 75) = 2500
            FAB2011(200 + 76) = 2500
            FAB2011(200 + 77) = 2500
            FAB2011(200 + 78) = 2500
            FAB2011(200 + 79) = 2500
            FAB2011(200 + 80) = 2500
            FAB2011(200 + 81) = 2500
            FAB2011(200 + 82) = 2500
            FAB2011(200 + 83) = 2500
            FAB2011(200 + 84) = 2500
            FAB2011(200 + 85) = 2500
            FAB2011(200 + 86) = 2500
            FAB2011(200 + 87) = 2500
            FAB2011(200 + 88) = 2500
            FAB2011(200 + 89) = 2500
            FAB2011(200 + 90) = 2500
            FAB2011(200 + 91) = 2500
            FAB2011(200 + 92) = 2500
            FAB2011(200 + 93) = 2500
            FAB2011(200 + 94) = 2500
            FAB2011(200 + 95) = 2500
            FAB2011(200 + 96) = 2500
            FAB2011(200 + 97) = 2500
            FAB2011(200 + 98) = 2500
            FAB2011(200 + 99) = 2500
            ' The 300 block has no zero entries and starts at 10 for offset 15. Its offsets are
            ' assigned in three separate runs: 15 to 25 here, then 87 to 99, then 26 to 86 further
            ' down. Each index is set exactly once.
            FAB2011(300 + 15) = 10
            FAB2011(300 + 16) = 15
            FAB2011(300 + 17) = 20
            FAB2011(300 + 18) = 25
            FAB2011(300 + 19) = 30
            FAB2011(300 + 20) = 40
            FAB2011(300 + 21) = 50
            FAB2011(300 + 22) = 80
            FAB2011(300 + 23) = 150
            FAB2011(300 + 24) = 230
            FAB2011(300 + 25) = 330
            ' This sets the upper run of the 300 block, offsets 87 to 99, to the 3000 cap ahead of
            ' the middle offsets.
            FAB2011(300 + 87) = 3000
            FAB2011(300 + 88) = 3000
            FAB2011(300 + 89) = 3000
            FAB2011(300 + 90) = 3000
            FAB2011(300 + 91) = 3000
            FAB2011(300 + 92) = 3000
            FAB2011(300 + 93) = 3000
            FAB2011(300 + 94) = 3000
            FAB2011(300 + 95) = 3000
            FAB2011(300 + 96) = 3000
            FAB2011(300 + 97) = 3000
            FAB2011(300 + 98) = 3000
            FAB2011(300 + 99) = 3000
            ' The 400 block starts at 20 for offset 15 and is the steepest of the four. It rises
            ' by 250 per step from 1300 at offset 31 up to 3550 at offset 40.
            FAB2011(400 + 15) = 20
            FAB2011(400 + 16) = 25
            FAB2011(400 + 17) = 30
            FAB2011(400 + 18) = 35
            FAB2011(400 + 19) = 50
            FAB2011(400 + 20) = 70
            FAB2011(400 + 21) = 100
            FAB2011(400 + 22) = 150
            FAB2011(400 + 23) = 250
            FAB2011(400 + 24) = 350
            FAB2011(400 + 25) = 450
            FAB2011(400 + 26) = 550
            FAB2011(400 + 27) = 670
            FAB2011(400 + 28) = 790
            FAB2011(400 + 29) = 910
            FAB2011(400 + 30) = 1100
            FAB2011(400 + 31) = 1300
            FAB2011(400 + 32) = 1550
            FAB2011(400 + 33) = 1800
            FAB2011(400 + 34) = 2050
            FAB2011(400 + 35) = 2300
            FAB2011(400 + 36) = 2550
            FAB2011(400 + 37) = 2800
            FAB2011(400 + 38) = 3050
            FAB2011(400 + 39) = 3300
            ' From offset 40 the 400 block holds at 3550. Offsets 41 to 61 are set here, and
            ' offsets 62 to 99 are set further down.
            FAB2011(400 + 40) = 3550
            FAB2011(400 + 41) = 3550
            FAB2011(400 + 42) = 3550
            FAB2011(400 + 43) = 3550
            FAB2011(400 + 44) = 3550
            FAB2011(400 + 45) = 3550
            FAB2011(400 + 46) = 3550
            FAB2011(400 + 47) = 3550
            FAB2011(400 + 48) = 3550
            FAB2011(400 + 49) = 3550
            FAB2011(400 + 50) = 3550
            FAB2011(400 + 51) = 3550
            FAB2011(400 + 52) = 3550
            FAB2011(400 + 53) = 3550
            FAB2011(400 + 54) = 3550
            FAB2011(400 + 55) = 3550
            FAB2011(400 + 56) = 3550
            FAB2011(400 + 57) = 3550
            FAB2011(400 + 58) = 3550
            FAB2011(400 + 59) = 3550
            FAB2011(400 + 60) = 3550
            FAB2011(400 + 61) = 3550
            ' This fills offsets 26 to 86 of the 300 block, which climbs from 430 to 3000 at
            ' offset 40. Together with the earlier runs, it completes the block with no gaps.
            FAB2011(300 + 26) = 430
            FAB2011(300 + 27) = 540
            FAB2011(300 + 28) = 650
            FAB2011(300 + 29) = 760
            FAB2011(300 + 30) = 900
            FAB2011(300 + 31) = 1100
            FAB2011(300 + 32) = 1300
            FAB2011(300 + 33) = 1550
            FAB2011(300 + 34) = 1700
            FAB2011(300 + 35) = 1850
            FAB2011(300 + 36) = 2050
            FAB2011(300 + 37) = 2250
            FAB2011(300 + 38) = 2500
            FAB2011(300 + 39) = 2750
            ' From offset 40 the 300 block holds at 3000. This joins up with the 87 to 99 run set
            ' earlier.
            FAB2011(300 + 40) = 3000
            FAB2011(300 + 41) = 3000
            FAB2011(300 + 42) = 3000
            FAB2011(300 + 43) = 3000
            FAB2011(300 + 44) = 3000
            FAB2011(300 + 45) = 3000
            FAB2011(300 + 46) = 3000
            FAB2011(300 + 47) = 3000
            FAB2011(300 + 48) = 3000
            FAB2011(300 + 49) = 3000
            FAB2011(300 + 50) = 3000
            FAB2011(300 + 51) = 3000
            FAB2011(300 + 52) = 3000
            FAB2011(300 + 53) = 3000
            FAB2011(300 + 54) = 3000
            FAB2011(300 + 55) = 3000
            FAB2011(300 + 56) = 3000
            FAB2011(300 + 57) = 3000
            FAB2011(300 + 58) = 3000
            FAB2011(300 + 59) = 3000
            FAB2011(300 + 60) = 3000
            FAB2011(300 + 61) = 3000
            FAB2011(300 + 62) = 3000
            FAB2011(300 + 63) = 3000
            FAB2011(300 + 64) = 3000
            FAB2011(300 + 65) = 3000
            FAB2011(300 + 66) = 3000
            FAB2011(300 + 67) = 3000
            FAB2011(300 + 68) = 3000
            FAB2011(300 + 69) = 3000
            FAB2011(300 + 70) = 3000
            FAB2011(300 + 71) = 3000
            FAB2011(300 + 72) = 3000
            FAB2011(300 + 73) = 3000
            FAB2011(300 + 74) = 3000
            FAB2011(300 + 75) = 3000
            FAB2011(300 + 76) = 3000
            FAB2011(300 + 77) = 3000
            FAB2011(300 + 78) = 3000
            FAB2011(300 + 79) = 3000
            FAB2011(300 + 80) = 3000
            FAB2011(300 + 81) = 3000
            FAB2011(300 + 82) = 3000
            FAB2011(300 + 83) = 3000
            FAB2011(300 + 84) = 3000
            FAB2011(300 + 85) = 3000
            FAB2011(300 + 86) = 3000
            ' This finishes the 400 block at 3550 for offsets 62 to 99, which leaves every offset
            ' from 15 to 99 in all four blocks filled.
            FAB2011(400 + 62) = 3550
            FAB2011(400 + 63) = 3550
            FAB2011(400 + 64) = 3550
            FAB2011(400 + 65) = 3550
            FAB2011(400 + 66) = 3550
            FAB2011(400 + 67) = 3550
            FAB2011(400 + 68) = 3550
            FAB2011(400 + 69) = 3550
            FAB2011(400 + 70) = 3550
            FAB2011(400 + 71) = 3550
            FAB2011(400 + 72) = 3550
            FAB2011(400 + 73) = 3550
            FAB2011(400 + 74) = 3550
            FAB2011(400 + 75) = 3550
            FAB2011(400 + 76) = 3550
            FAB2011(400 + 77) = 3550
            FAB2011(400 + 78) = 3550
            FAB2011(400 + 79) = 3550
            FAB2011(400 + 80) = 3550
            FAB2011(400 + 81) = 3550
            FAB2011(400 + 82) = 3550
            FAB2011(400 + 83) = 3550
            FAB2011(400 + 84) = 3550
            FAB2011(400 + 85) = 3550
            FAB2011(400 + 86) = 3550
            FAB2011(400 + 87) = 3550
            FAB2011(400 + 88) = 3550
            FAB2011(400 + 89) = 3550
            FAB2011(400 + 90) = 3550
            FAB2011(400 + 91) = 3550
            FAB2011(400 + 92) = 3550
            FAB2011(400 + 93) = 3550
            FAB2011(400 + 94) = 3550
            FAB2011(400 + 95) = 3550
            FAB2011(400 + 96) = 3550
            FAB2011(400 + 97) = 3550
            FAB2011(400 + 98) = 3550
            FAB2011(400 + 99) = 3550
            ' The lookup happens only after all four blocks are complete, so the result does not
            ' depend on the scattered order of the assignments above.
            newsystemFABrate = FAB2011(Par)
        End Sub
    End Class

End Module
