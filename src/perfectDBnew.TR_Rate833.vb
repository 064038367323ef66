' Looks up a single rate for a combination of Age, Term and PPT in a fixed table written out as a
' long chain of If statements. NumCode turns each of the three arguments into text, the three
' results are joined into one key, and that key is compared against every table entry in turn. The
' matching entry sets the result. Nothing is kept between calls and only the arguments and the
' table are read, so calls can come in any order. A combination the table does not hold returns 0.
Partial Module perfectDBnew

    Partial Class PlanDB
        ''' <summary>
        ''' Returns the rate for the joined key, or 0 when no entry matches. No entry in the table
        ''' holds 0; the smallest is 1.64. So a result of 0 always means the combination is not
        ''' covered and never means a real rate.
        ''' </summary>
        Public Shared Function TR_Rate833(Age As Integer, Term As Integer, PPT As Integer) As Double
            ' Starting at 0 is what makes an unmatched key fall through every test and come back
            ' as 0. If this initial value is changed, callers that test for 0 stop recognising a
            ' missing combination.
            Dim aV As Double = 0
            ' The argument a character came from is given by its place in the key: Age's code
            ' comes first, then Term's, then PPT's. Every table key is exactly three characters
            ' long, so a key of any other length matches nothing. CStr gives the plain decimal
            ' text of the integer, with a leading minus sign for negative values. The tests below
            ' use =, which under the default Option Compare Binary is case-sensitive, so keys such
            ' as "SNK" and "sNK" are separate entries. Under Option Compare Text they would
            ' compare equal and the later test would overwrite the earlier one.
            Dim aKey As String = NumCode(CStr(Age)) & NumCode(CStr(Term)) & NumCode(CStr(PPT))
            ' Entries come in blocks whose keys share their last two characters, here N and K.
            ' Within this block the first character runs from S through Z and then a through y, 33
            ' entries. The rate rises at every step, from 1.76 at "SNK" to 12.12 at "yNK". Every
            ' test still runs after a match. Because all keys are distinct, at most one assignment
            ' happens per call.
            If aKey = "SNK" Then aV = 1.76
            If aKey = "TNK" Then aV = 1.79
            If aKey = "UNK" Then aV = 1.82
            If aKey = "VNK" Then aV = 1.85
            If aKey = "WNK" Then aV = 1.88
            If aKey = "XNK" Then aV = 1.91
            If aKey = "YNK" Then aV = 1.95
            If aKey = "ZNK" Then aV = 2.0
            If aKey = "aNK" Then aV = 2.05
            If aKey = "bNK" Then aV = 2.12
            If aKey = "cNK" Then aV = 2.19
            If aKey = "dNK" Then aV = 2.296
            If aKey = "eNK" Then aV = 2.4
            If aKey = "fNK" Then aV = 2.52
            If aKey = "gNK" Then aV = 2.67
            If aKey = "hNK" Then aV = 2.85
            If aKey = "iNK" Then aV = 3.05
            If aKey = "jNK" Then aV = 3.28
            If aKey = "kNK" Then aV = 3.55
            If aKey = "lNK" Then aV = 3.86
            If aKey = "mNK" Then aV = 4.2
            If aKey = "nNK" Then aV = 4.6
            If aKey = "oNK" Then aV = 5.04
            If aKey = "pNK" Then aV = 5.52
            If aKey = "qNK" Then aV = 6.06
            If aKey = "rNK" Then aV = 6.65
            If aKey = "sNK" Then aV = 7.28
            If aKey = "tNK" Then aV = 7.97
            If aKey = "uNK" Then aV = 8.7
            If aKey = "vNK" Then aV = 9.48
            If aKey = "wNK" Then aV = 10.31
            If aKey = "xNK" Then aV = 11.19
            If aKey = "yNK" Then aV = 12.12

            ' From this block to the next, the Term and PPT characters each move one letter
            ' forward together (N to O and K to L). Only pairs that move in step like this appear
            ' anywhere in the table. For example, a key ending in "NL" matches nothing and returns
            ' 0. This block has the same S-to-y run of 33 entries, rising from 1.71 to 12.22.
            If aKey = "SOL" Then aV = 1.71
            If aKey = "TOL" Then aV = 1.75
            If aKey = "UOL" Then aV = 1.78
            If aKey = "VOL" Then aV = 1.81
            If aKey = "WOL" Then aV = 1.84
            If aKey = "XOL" Then aV = 1.88
            If aKey = "YOL" Then aV = 1.92
            If aKey = "ZOL" Then aV = 1.97
            If aKey = "aOL" Then aV = 2.03
            If aKey = "bOL" Then aV = 2.1
            If aKey = "cOL" Then aV = 2.18
            If aKey = "dOL" Then aV = 2.28
            If aKey = "eOL" Then aV = 2.39
            If aKey = "fOL" Then aV = 2.53
            If aKey = "gOL" Then aV = 2.69
            If aKey = "hOL" Then aV = 2.87
            If aKey = "iOL" Then aV = 3.08
            If aKey = "jOL" Then aV = 3.33
            If aKey = "kOL" Then aV = 3.61
            If aKey = "lOL" Then aV = 3.93
            If aKey = "mOL" Then aV = 4.28
            If aKey = "nOL" Then aV = 4.69
            If aKey = "oOL" Then aV = 5.13
            If aKey = "pOL" Then aV = 5.63
            If aKey = "qOL" Then aV = 6.17
            If aKey = "rOL" Then aV = 6.75
            If aKey = "sOL" Then aV = 7.39
            If aKey = "tOL" Then aV = 8.07
            If aKey = "uOL" Then aV = 8.8
            If aKey = "vOL" Then aV = 9.58
            If aKey = "wOL" Then aV = 10.41
            If aKey = "xOL" Then aV = 11.29
            If aKey = "yOL" Then aV = 12.22

            ' The third block, ending in P and M, again has 33 entries. A key of "dPM" sets 2.29
            ' and no later test matches, so 2.29 is returned. "bPM" is stored with three decimals
            ' (2.096); the Double keeps it as written, with no rounding here.
            If aKey = "SPM" Then aV = 1.68
            If aKey = "TPM" Then aV = 1.72
            If aKey = "UPM" Then aV = 1.75
            If aKey = "VPM" Then aV = 1.78
            If aKey = "WPM" Then aV = 1.82
            If aKey = "XPM" Then aV = 1.86
            If aKey = "YPM" Then aV = 1.9
            If aKey = "ZPM" Then aV = 1.96
            If aKey = "aPM" Then aV = 2.02
            If aKey = "bPM" Then aV = 2.096
            If aKey = "cPM" Then aV = 2.18
            If aKey = "dPM" Then aV = 2.29
            If aKey = "ePM" Then aV = 2.41
            If aKey = "fPM" Then aV = 2.55
            If aKey = "gPM" Then aV = 2.72
            If aKey = "hPM" Then aV = 2.91
            If aKey = "iPM" Then aV = 3.14
            If aKey = "jPM" Then aV = 3.39
            If aKey = "kPM" Then aV = 3.68
            If aKey = "lPM" Then aV = 4.01
            If aKey = "mPM" Then aV = 4.38
            If aKey = "nPM" Then aV = 4.8
            If aKey = "oPM" Then aV = 5.25
            If aKey = "pPM" Then aV = 5.75
            If aKey = "qPM" Then aV = 6.29
            If aKey = "rPM" Then aV = 6.88
            If aKey = "sPM" Then aV = 7.52
            If aKey = "tPM" Then aV = 8.2
            If aKey = "uPM" Then aV = 8.93
            If aKey = "vPM" Then aV = 9.71
            If aKey = "wPM" Then aV = 10.54
            If aKey = "xPM" Then aV = 11.42
            If aKey = "yPM" Then aV = 12.36

            ' From this block on, each block is one entry shorter than the one before, because its
            ' first-character run stops one letter earlier. This one ends at x, giving 32 entries.
            ' "yQN" therefore matches nothing and returns 0, even though "yPM" just above returns
            ' 12.36.
            If aKey = "SQN" Then aV = 1.66
            If aKey = "TQN" Then aV = 1.69
            If aKey = "UQN" Then aV = 1.73
            If aKey = "VQN" Then aV = 1.76
            If aKey = "WQN" Then aV = 1.8
            If aKey = "XQN" Then aV = 1.84
            If aKey = "YQN" Then aV = 1.89
            If aKey = "ZQN" Then aV = 1.95
            If aKey = "aQN" Then aV = 2.02
            If aKey = "bQN" Then aV = 2.1
            If aKey = "cQN" Then aV = 2.19
            If aKey = "dQN" Then aV = 2.3
            If aKey = "eQN" Then aV = 2.44
            If aKey = "fQN" Then aV = 2.59
            If aKey = "gQN" Then aV = 2.77
            If aKey = "hQN" Then aV = 2.97
            If aKey = "iQN" Then aV = 3.21
            If aKey = "jQN" Then aV = 3.47
            If aKey = "kQN" Then aV = 3.78
            If aKey = "lQN" Then aV = 4.12
            If aKey = "mQN" Then aV = 4.5
            If aKey = "nQN" Then aV = 4.92
            If aKey = "oQN" Then aV = 5.38
            If aKey = "pQN" Then aV = 5.88
            If aKey = "qQN" Then aV = 6.43
            If aKey = "rQN" Then aV = 7.02
            If aKey = "sQN" Then aV = 7.66
            If aKey = "tQN" Then aV = 8.35
            If aKey = "uQN" Then aV = 9.08
            If aKey = "vQN" Then aV = 9.86
            If aKey = "wQN" Then aV = 10.7
            If aKey = "xQN" Then aV = 11.59

            ' This block stops at w, giving 31 entries, from 1.64 at "SRO" to 10.89 at "wRO".
            ' Keeping the first character fixed does not make the rate move in one direction
            ' across blocks. The S entries run 1.76, 1.71, 1.68, 1.66 and 1.64, then 1.65 in the
            ' next block.
            If aKey = "SRO" Then aV = 1.64
            If aKey = "TRO" Then aV = 1.68
            If aKey = "URO" Then aV = 1.71
            If aKey = "VRO" Then aV = 1.75
            If aKey = "WRO" Then aV = 1.79
            If aKey = "XRO" Then aV = 1.84
            If aKey = "YRO" Then aV = 1.89
            If aKey = "ZRO" Then aV = 1.95
            If aKey = "aRO" Then aV = 2.03
            If aKey = "bRO" Then aV = 2.11
            If aKey = "cRO" Then aV = 2.22
            If aKey = "dRO" Then aV = 2.33
            If aKey = "eRO" Then aV = 2.47
            If aKey = "fRO" Then aV = 2.64
            If aKey = "gRO" Then aV = 2.83
            If aKey = "hRO" Then aV = 3.04
            If aKey = "iRO" Then aV = 3.29
            If aKey = "jRO" Then aV = 3.57
            If aKey = "kRO" Then aV = 3.88
            If aKey = "lRO" Then aV = 4.23
            If aKey = "mRO" Then aV = 4.62
            If aKey = "nRO" Then aV = 5.05
            If aKey = "oRO" Then aV = 5.52
            If aKey = "pRO" Then aV = 6.03
            If aKey = "qRO" Then aV = 6.58
            If aKey = "rRO" Then aV = 7.18
            If aKey = "sRO" Then aV = 7.82
            If aKey = "tRO" Then aV = 8.51
            If aKey = "uRO" Then aV = 9.25
            If aKey = "vRO" Then aV = 10.04
            If aKey = "wRO" Then aV = 10.89

            ' This block stops at v, giving 30 entries, from 1.65 to 10.4. Like every block, its
            ' rate rises with each step of the first character. Code that interpolates between
            ' neighbouring entries can rely on that ordering within a block, but not across
            ' blocks.
            If aKey = "SSP" Then aV = 1.65
            If aKey = "TSP" Then aV = 1.69
            If aKey = "USP" Then aV = 1.73
            If aKey = "VSP" Then aV = 1.77
            If aKey = "WSP" Then aV = 1.82
            If aKey = "XSP" Then aV = 1.87
            If aKey = "YSP" Then aV = 1.93
            If aKey = "ZSP" Then aV = 1.99
            If aKey = "aSP" Then aV = 2.07
            If aKey = "bSP" Then aV = 2.17
            If aKey = "cSP" Then aV = 2.28
            If aKey = "dSP" Then aV = 2.41
            If aKey = "eSP" Then aV = 2.56
            If aKey = "fSP" Then aV = 2.74
            If aKey = "gSP" Then aV = 2.94
            If aKey = "hSP" Then aV = 3.17
            If aKey = "iSP" Then aV = 3.43
            If aKey = "jSP" Then aV = 3.73
            If aKey = "kSP" Then aV = 4.06
            If aKey = "lSP" Then aV = 4.43
            If aKey = "mSP" Then aV = 4.83
            If aKey = "nSP" Then aV = 5.27
            If aKey = "oSP" Then aV = 5.75
            If aKey = "pSP" Then aV = 6.27
            If aKey = "qSP" Then aV = 6.84
            If aKey = "rSP" Then aV = 7.45
            If aKey = "sSP" Then aV = 8.11
            If aKey = "tSP" Then aV = 8.82
            If aKey = "uSP" Then aV = 9.58
            If aKey = "vSP" Then aV = 10.4

            ' This block stops at u, giving 29 entries, from 1.64 at "STQ" to 9.78 at "uTQ".
            If aKey = "STQ" Then aV = 1.64
            If aKey = "TTQ" Then aV = 1.69
            If aKey = "UTQ" Then aV = 1.73
            If aKey = "VTQ" Then aV = 1.77
            If aKey = "WTQ" Then aV = 1.82
            If aKey = "XTQ" Then aV = 1.87
            If aKey = "YTQ" Then aV = 1.94
            If aKey = "ZTQ" Then aV = 2.01
            If aKey = "aTQ" Then aV = 2.1
            If aKey = "bTQ" Then aV = 2.2
            If aKey = "cTQ" Then aV = 2.32
            If aKey = "dTQ" Then aV = 2.46
            If aKey = "eTQ" Then aV = 2.62
            If aKey = "fTQ" Then aV = 2.81
            If aKey = "gTQ" Then aV = 3.02
            If aKey = "hTQ" Then aV = 3.26
            If aKey = "iTQ" Then aV = 3.54
            If aKey = "jTQ" Then aV = 3.84
            If aKey = "kTQ" Then aV = 4.18
            If aKey = "lTQ" Then aV = 4.56
            If aKey = "mTQ" Then aV = 4.97
            If aKey = "nTQ" Then aV = 5.42
            If aKey = "oTQ" Then aV = 5.9
            If aKey = "pTQ" Then aV = 6.43
            If aKey = "qTQ" Then aV = 7.0
            If aKey = "rTQ" Then aV = 7.62
            If aKey = "sTQ" Then aV = 8.29
            If aKey = "tTQ" Then aV = 9.01
            If aKey = "uTQ" Then aV = 9.78

            ' This block stops at t, giving 28 entries, from 1.64 at "SUR" to 9.21 at "tUR".
            If aKey = "SUR" Then aV = 1.64
            If aKey = "TUR" Then aV = 1.68
            If aKey = "UUR" Then aV = 1.73
            If aKey = "VUR" Then aV = 1.78
            If aKey = "WUR" Then aV = 1.83
            If aKey = "XUR" Then aV = 1.89
            If aKey = "YUR" Then aV = 1.96
            If aKey = "ZUR" Then aV = 2.04
            If aKey = "aUR" Then aV = 2.13
            If aKey = "bUR" Then aV = 2.24
            If aKey = "cUR" Then aV = 2.37
            If aKey = "dUR" Then aV = 2.52
            If aKey = "eUR" Then aV = 2.69
            If aKey = "fUR" Then aV = 2.89
            If aKey = "gUR" Then aV = 3.11
            If aKey = "hUR" Then aV = 3.36
            If aKey = "iUR" Then aV = 3.65
            If aKey = "jUR" Then aV = 3.96
            If aKey = "kUR" Then aV = 4.31
            If aKey = "lUR" Then aV = 4.69
            If aKey = "mUR" Then aV = 5.11
            If aKey = "nUR" Then aV = 5.57
            If aKey = "oUR" Then aV = 6.06
            If aKey = "pUR" Then aV = 6.6
            If aKey = "qUR" Then aV = 7.18
            If aKey = "rUR" Then aV = 7.8
            If aKey = "sUR" Then aV = 8.48
            If aKey = "tUR" Then aV = 9.21

            ' This block stops at s, giving 27 entries. "nVS" holds 5.725, the only three-decimal
            ' value in this block; a matching key returns it unchanged.
            If aKey = "SVS" Then aV = 1.64
            If aKey = "TVS" Then aV = 1.69
            If aKey = "UVS" Then aV = 1.73
            If aKey = "VVS" Then aV = 1.78
            If aKey = "WVS" Then aV = 1.84
            If aKey = "XVS" Then aV = 1.91
            If aKey = "YVS" Then aV = 1.98
            If aKey = "ZVS" Then aV = 2.07
            If aKey = "aVS" Then aV = 2.17
            If aKey = "bVS" Then aV = 2.29
            If aKey = "cVS" Then aV = 2.42
            If aKey = "dVS" Then aV = 2.58
            If aKey = "eVS" Then aV = 2.76
            If aKey = "fVS" Then aV = 2.97
            If aKey = "gVS" Then aV = 3.21
            If aKey = "hVS" Then aV = 3.47
            If aKey = "iVS" Then aV = 3.76
            If aKey = "jVS" Then aV = 4.09
            If aKey = "kVS" Then aV = 4.44
            If aKey = "lVS" Then aV = 4.83
            If aKey = "mVS" Then aV = 5.26
            If aKey = "nVS" Then aV = 5.725
            If aKey = "oVS" Then aV = 6.22
            If aKey = "pVS" Then aV = 6.77
            If aKey = "qVS" Then aV = 7.36
            If aKey = "rVS" Then aV = 8.0
            If aKey = "sVS" Then aV = 8.68

            ' This block stops at r, giving 26 entries, from 1.64 at "SWT" to 8.19 at "rWT".
            If aKey = "SWT" Then aV = 1.64
            If aKey = "TWT" Then aV = 1.69
            If aKey = "UWT" Then aV = 1.74
            If aKey = "VWT" Then aV = 1.8
            If aKey = "WWT" Then aV = 1.86
            If aKey = "XWT" Then aV = 1.93
            If aKey = "YWT" Then aV = 2.01
            If aKey = "ZWT" Then aV = 2.1
            If aKey = "aWT" Then aV = 2.21
            If aKey = "bWT" Then aV = 2.34
            If aKey = "cWT" Then aV = 2.49
            If aKey = "dWT" Then aV = 2.65
            If aKey = "eWT" Then aV = 2.85
            If aKey = "fWT" Then aV = 3.07
            If aKey = "gWT" Then aV = 3.31
            If aKey = "hWT" Then aV = 3.58
            If aKey = "iWT" Then aV = 3.88
            If aKey = "jWT" Then aV = 4.22
            If aKey = "kWT" Then aV = 4.58
            If aKey = "lWT" Then aV = 4.98
            If aKey = "mWT" Then aV = 5.41
            If aKey = "nWT" Then aV = 5.88
            If aKey = "oWT" Then aV = 6.39
            If aKey = "pWT" Then aV = 6.95
            If aKey = "qWT" Then aV = 7.55
            If aKey = "rWT" Then aV = 8.19

            ' This block stops at q, giving 25 entries. Its last two steps are the smallest rise
            ' in the block: 7.13 at "pXU", then 7.14 at "qXU".
            If aKey = "SXU" Then aV = 1.65
            If aKey = "TXU" Then aV = 1.7
            If aKey = "UXU" Then aV = 1.76
            If aKey = "VXU" Then aV = 1.82
            If aKey = "WXU" Then aV = 1.88
            If aKey = "XXU" Then aV = 1.96
            If aKey = "YXU" Then aV = 2.05
            If aKey = "ZXU" Then aV = 2.15
            If aKey = "aXU" Then aV = 2.26
            If aKey = "bXU" Then aV = 2.4
            If aKey = "cXU" Then aV = 2.56
            If aKey = "dXU" Then aV = 2.73
            If aKey = "eXU" Then aV = 2.94
            If aKey = "fXU" Then aV = 3.16
            If aKey = "gXU" Then aV = 3.42
            If aKey = "hXU" Then aV = 3.7
            If aKey = "iXU" Then aV = 4.01
            If aKey = "jXU" Then aV = 4.35
            If aKey = "kXU" Then aV = 4.72
            If aKey = "lXU" Then aV = 5.13
            If aKey = "mXU" Then aV = 5.57
            If aKey = "nXU" Then aV = 6.05
            If aKey = "oXU" Then aV = 6.57
            If aKey = "pXU" Then aV = 7.13
            If aKey = "qXU" Then aV = 7.14

            ' This block stops at p, giving 24 entries, from 1.66 at "SYV" to 7.32 at "pYV".
            If aKey = "SYV" Then aV = 1.66
            If aKey = "TYV" Then aV = 1.72
            If aKey = "UYV" Then aV = 1.78
            If aKey = "VYV" Then aV = 1.84
            If aKey = "WYV" Then aV = 1.91
            If aKey = "XYV" Then aV = 1.99
            If aKey = "YYV" Then aV = 2.09
            If aKey = "ZYV" Then aV = 2.2
            If aKey = "aYV" Then aV = 2.32
            If aKey = "bYV" Then aV = 2.47
            If aKey = "cYV" Then aV = 2.63
            If aKey = "dYV" Then aV = 2.82
            If aKey = "eYV" Then aV = 3.03
            If aKey = "fYV" Then aV = 3.27
            If aKey = "gYV" Then aV = 3.53
            If aKey = "hYV" Then aV = 3.82
            If aKey = "iYV" Then aV = 4.14
            If aKey = "jYV" Then aV = 4.48
            If aKey = "kYV" Then aV = 4.86
            If aKey = "lYV" Then aV = 5.28
            If aKey = "mYV" Then aV = 5.73
            If aKey = "nYV" Then aV = 6.21
            If aKey = "oYV" Then aV = 6.74
            If aKey = "pYV" Then aV = 7.32

            ' This is the last block, ending in Z and W, and it stops at o with 23 entries. No
            ' block follows, so a Term and PPT pair beyond Z and W, or any first character past o
            ' here, returns 0.
            If aKey = "SZW" Then aV = 1.68
            If aKey = "TZW" Then aV = 1.74
            If aKey = "UZW" Then aV = 1.8
            If aKey = "VZW" Then aV = 1.87
            If aKey = "WZW" Then aV = 1.95
            If aKey = "XZW" Then aV = 2.03
            If aKey = "YZW" Then aV = 2.14
            If aKey = "ZZW" Then aV = 2.25
            If aKey = "aZW" Then aV = 2.39
            If aKey = "bZW" Then aV = 2.54
            If aKey = "cZW" Then aV = 2.71
            If aKey = "dZW" Then aV = 2.91
            If aKey = "eZW" Then aV = 3.13
            If aKey = "fZW" Then aV = 3.37
            If aKey = "gZW" Then aV = 3.64
            If aKey = "hZW" Then aV = 3.94
            If aKey = "iZW" Then aV = 4.27
            If aKey = "jZW" Then aV = 4.62
            If aKey = "kZW" Then aV = 5.01
            If aKey = "lZW" Then aV = 5.43
            If aKey = "mZW" Then aV = 5.89
            If aKey = "nZW" Then aV = 6.39
            If aKey = "oZW" Then aV = 6.93
            ' Because there is no early exit, all 374 comparisons run on every call, whichever
            ' entry matches. The value returned is the one set by the single matching test, or 0
            ' if no test matched.
            Return aV
        End Function
    End Class
End Module
