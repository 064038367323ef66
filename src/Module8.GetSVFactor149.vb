' Builds a lookup table of factors indexed by whole numbers 15 through 98, then hands back the
' entry the caller picks through a shared result variable. GetSVFactor149 refills the array SVF149
' on every call and copies one element into NewSystemSVfactor149. Callers read that variable after
' the call, since the Sub returns nothing. The table values rise steadily from 3.22 at index 15 to
' 93.1 at index 98.
Imports System.Data.SQLite


Partial Module Module8
    Partial Friend NotInheritable Class u
        Public Shared Sub GetSVFactor149(ByVal par)
            ' ReDim without Preserve discards any earlier contents and sizes the array to indices
            ' 0 through 101. The table is rebuilt on each call, so changes made to SVF149
            ' elsewhere do not survive the next call.
            ReDim SVF149(101)
            ' Indices 0 to 14 and 99 to 101 are never assigned here, so a par in those ranges
            ' yields the default value of the array's element type.
            SVF149(15) = 3.22
            SVF149(16) = 3.35
            SVF149(17) = 3.49
            SVF149(18) = 3.65
            SVF149(19) = 3.83
            SVF149(20) = 4.03
            SVF149(21) = 4.24
            SVF149(22) = 4.48
            SVF149(23) = 4.74
            SVF149(24) = 5.02
            SVF149(25) = 5.33
            SVF149(26) = 5.66
            SVF149(27) = 6.01
            SVF149(28) = 6.39
            SVF149(29) = 6.8
            SVF149(30) = 7.23
            SVF149(31) = 7.7
            SVF149(32) = 8.2
            SVF149(33) = 8.73
            SVF149(34) = 9.29
            SVF149(35) = 9.88
            SVF149(36) = 10.51
            SVF149(37) = 11.18
            SVF149(38) = 11.9
            SVF149(39) = 12.65
            SVF149(40) = 13.45
            SVF149(41) = 14.3
            SVF149(42) = 15.18
            SVF149(43) = 16.1
            SVF149(44) = 17.06
            SVF149(45) = 18.06
            SVF149(46) = 19.1
            SVF149(47) = 20.18
            SVF149(48) = 21.3
            SVF149(49) = 22.45
            SVF149(50) = 23.64
            SVF149(51) = 24.87
            SVF149(52) = 26.14
            SVF149(53) = 27.44
            SVF149(54) = 28.77
            SVF149(55) = 30.14
            SVF149(56) = 31.53
            SVF149(57) = 32.95
            SVF149(58) = 34.4
            SVF149(59) = 35.87
            SVF149(60) = 37.36
            SVF149(61) = 38.88
            SVF149(62) = 40.4
            SVF149(63) = 41.94
            SVF149(64) = 43.49
            SVF149(65) = 45.05
            SVF149(66) = 46.62
            SVF149(67) = 48.18
            SVF149(68) = 49.74
            SVF149(69) = 51.3
            SVF149(70) = 52.85
            SVF149(71) = 54.39
            SVF149(72) = 55.92
            SVF149(73) = 57.43
            SVF149(74) = 58.92
            SVF149(75) = 60.38
            SVF149(76) = 61.82
            SVF149(77) = 63.24
            SVF149(78) = 64.62
            SVF149(79) = 65.98
            SVF149(80) = 67.3
            SVF149(81) = 68.58
            SVF149(82) = 69.83
            SVF149(83) = 71.04
            SVF149(84) = 72.21
            SVF149(85) = 73.35
            SVF149(86) = 74.44
            SVF149(87) = 75.5
            SVF149(88) = 76.52
            SVF149(89) = 77.54
            SVF149(90) = 78.52
            SVF149(91) = 79.52
            SVF149(92) = 80.51
            SVF149(93) = 81.53
            SVF149(94) = 82.83
            SVF149(95) = 83.97
            ' The gap between entries widens near the top of the table, going from 83.97 to 86.13
            ' to 88.24 to 93.1.
            SVF149(96) = 86.13
            SVF149(97) = 88.24
            SVF149(98) = 93.1

            ' par is untyped, so it is converted to an index at run time. For example, par = 40
            ' sets NewSystemSVfactor149 to 13.45, while a par below 0 or above 101 throws
            ' IndexOutOfRangeException and leaves the result unchanged.
            NewSystemSVfactor149 = SVF149(par)
        End Sub
    End Class

End Module
