' Looks up a fixed rate for an Age, Term and PPT combination by turning each integer into a code
' with NumCode, joining the three codes into a key, and matching that key against a hard-coded
' table of literal strings. The table is laid out as six blocks keyed by the last two characters
' (MI, QI, VI, MJ, QJ, VJ). Each block walks the first character through a run from S to Z, then
' lowercase a to z, then accented letters. The function is shared and keeps no state, so calls can
' come in any order, and a key outside the table yields 0.
Partial Module perfectDBnew
    Partial Class PlanDB
        ''' <summary>
        ''' Returns the table rate for the key built from the three arguments, or 0 when that key
        ''' has no entry. Every real entry is positive, so a 0 result is the only sign that the
        ''' combination is not covered.
        ''' </summary>
        Public Shared Function TR_Rate830(ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer) As Double
            ' Starting at 0 is what makes the no-match case return 0, because nothing below resets
            ' Rate and only a matching line overwrites it.
            Dim Rate As Double = 0
            Dim key As String
            ' The key is the three NumCode results joined in Age, Term, PPT order, so the first
            ' character follows Age, the second Term and the third PPT. Every key in the table is
            ' three characters long, so a match needs the codes to join to exactly three
            ' characters. For example, codes "W", "M" and "I" give "WMI", which matches the line
            ' setting 2.04.
            key = NumCode(Age) & NumCode(Term) & NumCode(PPT)
            ' Each If is tested on every call, with no ElseIf or early Return, so the whole table
            ' is scanned even after a hit; if a key were ever listed twice, the later line would
            ' win. Keys differ only by case in places ("SMI" is 1.91 while "sMI" further down is
            ' 7.6), so the lookup relies on case-sensitive comparison, which is VB's default
            ' binary string comparison. Within this block rates rise steadily with the first
            ' character, from 1.91 up to 21.48 at "ÃMI".
            If key = "SMI" Then Rate = 1.91
            If key = "TMI" Then Rate = 1.95
            If key = "UMI" Then Rate = 1.98
            If key = "VMI" Then Rate = 2.01
            If key = "WMI" Then Rate = 2.04
            If key = "XMI" Then Rate = 2.07
            If key = "YMI" Then Rate = 2.11
            If key = "ZMI" Then Rate = 2.15
            ' Lowercase codes continue the same ascending run straight after "Z", so "ZMI" at 2.15
            ' is followed by "aMI" at 2.21.
            If key = "aMI" Then Rate = 2.21
            If key = "bMI" Then Rate = 2.27
            If key = "cMI" Then Rate = 2.35
            If key = "dMI" Then Rate = 2.44
            If key = "eMI" Then Rate = 2.55
            If key = "fMI" Then Rate = 2.68
            If key = "gMI" Then Rate = 2.83
            If key = "hMI" Then Rate = 3
            If key = "iMI" Then Rate = 3.21
            If key = "jMI" Then Rate = 3.44
            If key = "kMI" Then Rate = 3.71
            If key = "lMI" Then Rate = 4.02
            If key = "mMI" Then Rate = 4.38
            If key = "nMI" Then Rate = 4.78
            If key = "oMI" Then Rate = 5.24
            If key = "pMI" Then Rate = 5.74
            If key = "qMI" Then Rate = 6.31
            If key = "rMI" Then Rate = 6.92
            If key = "sMI" Then Rate = 7.6
            If key = "tMI" Then Rate = 8.32
            If key = "uMI" Then Rate = 9.1
            If key = "vMI" Then Rate = 9.93
            If key = "wMI" Then Rate = 10.81
            If key = "xMI" Then Rate = 11.74
            If key = "yMI" Then Rate = 12.71
            If key = "zMI" Then Rate = 13.74
            ' From here the first characters are non-ASCII letters. The source file's encoding
            ' must preserve these characters exactly, or these keys will never equal what NumCode
            ' returns and the function will return 0 for them.
            If key = "žMI" Then Rate = 14.83
            If key = "ŸMI" Then Rate = 15.99
            If key = "ÀMI" Then Rate = 17.22
            If key = "ÁMI" Then Rate = 18.53
            If key = "ÂMI" Then Rate = 19.95
            If key = "ÃMI" Then Rate = 21.48
            ' In the Q-middle block the first-character sequence is the same but runs two codes
            ' further, to "ÅQI". Each rate is higher than its MI counterpart, for example SQI 2.33
            ' against SMI 1.91.
            If key = "SQI" Then Rate = 2.33
            If key = "TQI" Then Rate = 2.38
            If key = "UQI" Then Rate = 2.42
            If key = "VQI" Then Rate = 2.47
            If key = "WQI" Then Rate = 2.53
            If key = "XQI" Then Rate = 2.59
            If key = "YQI" Then Rate = 2.66
            If key = "ZQI" Then Rate = 2.74
            If key = "aQI" Then Rate = 2.83
            If key = "bQI" Then Rate = 2.94
            If key = "cQI" Then Rate = 3.08
            If key = "dQI" Then Rate = 3.23
            If key = "eQI" Then Rate = 3.42
            If key = "fQI" Then Rate = 3.63
            If key = "gQI" Then Rate = 3.88
            If key = "hQI" Then Rate = 4.16
            If key = "iQI" Then Rate = 4.49
            If key = "jQI" Then Rate = 4.87
            If key = "kQI" Then Rate = 5.29
            If key = "lQI" Then Rate = 5.76
            If key = "mQI" Then Rate = 6.29
            If key = "nQI" Then Rate = 6.87
            If key = "oQI" Then Rate = 7.51
            If key = "pQI" Then Rate = 8.2
            If key = "qQI" Then Rate = 8.96
            If key = "rQI" Then Rate = 9.77
            If key = "sQI" Then Rate = 10.65
            If key = "tQI" Then Rate = 11.59
            If key = "uQI" Then Rate = 12.59
            If key = "vQI" Then Rate = 13.66
            If key = "wQI" Then Rate = 14.8
            If key = "xQI" Then Rate = 16.01
            If key = "yQI" Then Rate = 17.29
            If key = "zQI" Then Rate = 18.66
            If key = "žQI" Then Rate = 20.11
            If key = "ŸQI" Then Rate = 21.65
            If key = "ÀQI" Then Rate = 23.29
            If key = "ÁQI" Then Rate = 25.05
            If key = "ÂQI" Then Rate = 26.94
            If key = "ÃQI" Then Rate = 28.97
            If key = "ÄQI" Then Rate = 31.15
            If key = "ÅQI" Then Rate = 33.51
            ' The V-middle block gives the highest rates for a given first character (SVI is
            ' 2.82), but its run stops at "ÀVI". Keys with V in the middle and a first character
            ' of Á or later therefore return 0.
            If key = "SVI" Then Rate = 2.82
            If key = "TVI" Then Rate = 2.9
            If key = "UVI" Then Rate = 2.98
            If key = "VVI" Then Rate = 3.07
            If key = "WVI" Then Rate = 3.17
            If key = "XVI" Then Rate = 3.28
            If key = "YVI" Then Rate = 3.41
            If key = "ZVI" Then Rate = 3.55
            If key = "aVI" Then Rate = 3.73
            If key = "bVI" Then Rate = 3.93
            If key = "cVI" Then Rate = 4.16
            If key = "dVI" Then Rate = 4.43
            If key = "eVI" Then Rate = 4.74
            If key = "fVI" Then Rate = 5.1
            If key = "gVI" Then Rate = 5.5
            If key = "hVI" Then Rate = 5.94
            If key = "iVI" Then Rate = 6.44
            If key = "jVI" Then Rate = 6.99
            If key = "kVI" Then Rate = 7.59
            If key = "lVI" Then Rate = 8.25
            If key = "mVI" Then Rate = 8.96
            If key = "nVI" Then Rate = 9.73
            If key = "oVI" Then Rate = 10.57
            If key = "pVI" Then Rate = 11.47
            If key = "qVI" Then Rate = 12.45
            If key = "rVI" Then Rate = 13.5
            If key = "sVI" Then Rate = 14.62
            If key = "tVI" Then Rate = 15.83
            If key = "uVI" Then Rate = 17.13
            If key = "vVI" Then Rate = 18.52
            If key = "wVI" Then Rate = 20
            If key = "xVI" Then Rate = 21.57
            If key = "yVI" Then Rate = 23.24
            If key = "zVI" Then Rate = 25.02
            If key = "žVI" Then Rate = 26.9
            If key = "ŸVI" Then Rate = 28.89
            If key = "ÀVI" Then Rate = 31.01

            If key = "SMJ" Then Rate = 1.74
            If key = "TMJ" Then Rate = 1.77
            If key = "UMJ" Then Rate = 1.8
            If key = "VMJ" Then Rate = 1.83
            If key = "WMJ" Then Rate = 1.86
            If key = "XMJ" Then Rate = 1.89
            If key = "YMJ" Then Rate = 1.92
            If key = "ZMJ" Then Rate = 1.96
            If key = "aMJ" Then Rate = 2.01
            If key = "bMJ" Then Rate = 2.07
            If key = "cMJ" Then Rate = 2.14
            If key = "dMJ" Then Rate = 2.22
            If key = "eMJ" Then Rate = 2.32
            If key = "fMJ" Then Rate = 2.44
            If key = "gMJ" Then Rate = 2.57
            If key = "hMJ" Then Rate = 2.73
            If key = "iMJ" Then Rate = 2.92
            If key = "jMJ" Then Rate = 3.13
            If key = "kMJ" Then Rate = 3.38
            If key = "lMJ" Then Rate = 3.66
            If key = "mMJ" Then Rate = 3.98
            If key = "nMJ" Then Rate = 4.35
            If key = "oMJ" Then Rate = 4.77
            If key = "pMJ" Then Rate = 5.23
            If key = "qMJ" Then Rate = 5.74
            If key = "rMJ" Then Rate = 6.31
            If key = "sMJ" Then Rate = 6.92
            If key = "tMJ" Then Rate = 7.58
            If key = "uMJ" Then Rate = 8.29
            If key = "vMJ" Then Rate = 9.05
            If key = "wMJ" Then Rate = 9.86
            If key = "xMJ" Then Rate = 10.7
            If key = "yMJ" Then Rate = 11.6
            If key = "zMJ" Then Rate = 12.54
            If key = "žMJ" Then Rate = 13.54
            If key = "ŸMJ" Then Rate = 14.6
            If key = "ÀMJ" Then Rate = 15.73
            If key = "ÁMJ" Then Rate = 16.94
            If key = "ÂMJ" Then Rate = 18.24
            If key = "ÃMJ" Then Rate = 19.64
            If key = "ÄMJ" Then Rate = 21.17
            If key = "ÅMJ" Then Rate = 22.83
            If key = "ÇMJ" Then Rate = 24.64
            ' The QJ block spans S to Å like QI. For example, "WQJ" gives 2.3 where "WQI" gives
            ' 2.53.
            If key = "SQJ" Then Rate = 2.12
            If key = "TQJ" Then Rate = 2.16
            If key = "UQJ" Then Rate = 2.21
            If key = "VQJ" Then Rate = 2.25
            If key = "WQJ" Then Rate = 2.3
            If key = "XQJ" Then Rate = 2.35
            If key = "YQJ" Then Rate = 2.42
            If key = "ZQJ" Then Rate = 2.49
            If key = "aQJ" Then Rate = 2.58
            If key = "bQJ" Then Rate = 2.68
            If key = "cQJ" Then Rate = 2.8
            If key = "dQJ" Then Rate = 2.94
            If key = "eQJ" Then Rate = 3.11
            If key = "fQJ" Then Rate = 3.3
            If key = "gQJ" Then Rate = 3.53
            If key = "hQJ" Then Rate = 3.79
            If key = "iQJ" Then Rate = 4.09
            If key = "jQJ" Then Rate = 4.43
            If key = "kQJ" Then Rate = 4.81
            If key = "lQJ" Then Rate = 5.24
            If key = "mQJ" Then Rate = 5.72
            If key = "nQJ" Then Rate = 6.25
            If key = "oQJ" Then Rate = 6.84
            If key = "pQJ" Then Rate = 7.47
            If key = "qQJ" Then Rate = 8.16
            If key = "rQJ" Then Rate = 8.9
            If key = "sQJ" Then Rate = 9.7
            If key = "tQJ" Then Rate = 10.56
            If key = "uQJ" Then Rate = 11.48
            If key = "vQJ" Then Rate = 12.46
            If key = "wQJ" Then Rate = 13.5
            If key = "xQJ" Then Rate = 14.6
            If key = "yQJ" Then Rate = 15.78
            If key = "zQJ" Then Rate = 17.03
            If key = "žQJ" Then Rate = 18.36
            If key = "ŸQJ" Then Rate = 19.77
            If key = "ÀQJ" Then Rate = 21.28
            If key = "ÁQJ" Then Rate = 22.9
            If key = "ÂQJ" Then Rate = 24.63
            If key = "ÃQJ" Then Rate = 26.5
            If key = "ÄQJ" Then Rate = 28.51
            If key = "ÅQJ" Then Rate = 30.68
            ' The VJ block, like VI, ends at "ÀVJ". A key with V in the middle and a first
            ' character beyond À falls through to 0 with either trailing letter.
            If key = "SVJ" Then Rate = 2.57
            If key = "TVJ" Then Rate = 2.64
            If key = "UVJ" Then Rate = 2.71
            If key = "VVJ" Then Rate = 2.79
            If key = "WVJ" Then Rate = 2.88
            If key = "XVJ" Then Rate = 2.98
            If key = "YVJ" Then Rate = 3.1
            If key = "ZVJ" Then Rate = 3.23
            If key = "aVJ" Then Rate = 3.39
            If key = "bVJ" Then Rate = 3.57
            If key = "cVJ" Then Rate = 3.79
            If key = "dVJ" Then Rate = 4.03
            If key = "eVJ" Then Rate = 4.32
            If key = "fVJ" Then Rate = 4.64
            If key = "gVJ" Then Rate = 5
            If key = "hVJ" Then Rate = 5.41
            If key = "iVJ" Then Rate = 5.86
            If key = "jVJ" Then Rate = 6.36
            If key = "kVJ" Then Rate = 6.91
            If key = "lVJ" Then Rate = 7.51
            If key = "mVJ" Then Rate = 8.16
            If key = "nVJ" Then Rate = 8.86
            If key = "oVJ" Then Rate = 9.62
            If key = "pVJ" Then Rate = 10.45
            If key = "qVJ" Then Rate = 11.34
            If key = "rVJ" Then Rate = 12.29
            If key = "sVJ" Then Rate = 13.32
            If key = "tVJ" Then Rate = 14.43
            If key = "uVJ" Then Rate = 15.61
            If key = "vVJ" Then Rate = 16.88
            If key = "wVJ" Then Rate = 18.23
            If key = "xVJ" Then Rate = 19.67
            If key = "yVJ" Then Rate = 21.21
            If key = "zVJ" Then Rate = 22.83
            If key = "žVJ" Then Rate = 24.56
            If key = "ŸVJ" Then Rate = 26.39
            If key = "ÀVJ" Then Rate = 28.33

            ' Rate holds the value set by the single matching line, or the initial 0 if no line
            ' matched. No rounding or further adjustment is applied before returning.
            Return Rate
        End Function
    End Class
End Module
