' Looks up a Double rate for a three-character code in a fixed table written as a chain of If
' tests inside Plan179. Each code is a doubled prefix (MM, QQ or UU) followed by one step
' character, and the caller passes the whole code to get its number back. Every If is tested in
' turn with no early exit. So when more than one line matches, the last matching line decides the
' value. B is the only thing the function assigns, and it returns B at the end.
Partial Module TPrates
    Partial Class TPRateTables
        ''' <summary>
        ''' Returns the table value for the code in A. For example, "QQa" matches only the line
        ''' assigning 57.25, so 57.25 is returned. Within each prefix, the values never decrease as
        ''' the step character advances through O to Z, then a to z, then the accented characters at
        ''' the end.
        ''' </summary>
        Public Shared Function Plan179(ByVal A As String) As Double

            ' String = here, under the default binary comparison, is case-sensitive. So "MMO"
            ' (63.1) and "MMo" (78.1, further down) are separate keys. Under text comparison they
            ' would collide, and the later line would win.
            If A = "MMO" Then B = 63.1
            If A = "QQO" Then B = 55.05
            If A = "UUO" Then B = 40.25
            If A = "MMP" Then B = 63.3
            If A = "QQP" Then B = 55.2
            If A = "UUP" Then B = 40.4
            If A = "MMQ" Then B = 63.5
            If A = "QQQ" Then B = 55.35
            ' This line repeats the QQQ test with the same value, so QQQ still yields 55.35.
            If A = "QQQ" Then B = 55.35
            If A = "UUQ" Then B = 40.55
            If A = "MMR" Then B = 63.7
            If A = "QQR" Then B = 55.5
            If A = "UUR" Then B = 40.7
            If A = "MMS" Then B = 63.9
            If A = "QQS" Then B = 55.7
            If A = "UUS" Then B = 40.85
            If A = "MMT" Then B = 64.05
            If A = "QQT" Then B = 55.85
            If A = "UUT" Then B = 41.05
            If A = "MMU" Then B = 64.25
            If A = "QQU" Then B = 55.85
            If A = "UUU" Then B = 41.2
            If A = "MMV" Then B = 64.4
            If A = "QQV" Then B = 56.15
            If A = "UUV" Then B = 41.4
            If A = "MMW" Then B = 64.6
            If A = "QQW" Then B = 56.35
            If A = "UUW" Then B = 41.6
            If A = "MMX" Then B = 64.75
            If A = "QQX" Then B = 56.55
            If A = "UUX" Then B = 41.8
            If A = "MMY" Then B = 64.95
            If A = "QQY" Then B = 56.75
            If A = "UUY" Then B = 42.05
            If A = "MMZ" Then B = 65.2
            If A = "QQZ" Then B = 57
            If A = "UUZ" Then B = 42.3
            ' Lowercase step characters continue the sequence after Z. For example, MMZ is 65.2
            ' and MMa is 65.45.
            If A = "MMa" Then B = 65.45
            If A = "QQa" Then B = 57.25
            If A = "UUa" Then B = 42.6
            If A = "MMb" Then B = 65.7
            If A = "QQb" Then B = 57.55
            If A = "UUb" Then B = 42.95
            If A = "MMc" Then B = 66.05
            If A = "QQc" Then B = 57.9
            If A = "UUc" Then B = 43.3
            If A = "MMd" Then B = 66.45
            If A = "QQd" Then B = 58.3
            If A = "UUd" Then B = 43.75
            If A = "MMe" Then B = 66.9
            If A = "QQe" Then B = 58.8
            If A = "UUe" Then B = 44.2
            If A = "MMf" Then B = 67.5
            If A = "QQf" Then B = 59.35
            If A = "UUf" Then B = 44.75
            If A = "MMg" Then B = 68.25
            If A = "QQg" Then B = 60
            If A = "UUg" Then B = 45.35
            If A = "MMh" Then B = 69.05
            If A = "QQh" Then B = 60.75
            If A = "UUh" Then B = 46
            If A = "MMi" Then B = 70
            If A = "QQi" Then B = 61.55
            If A = "UUi" Then B = 46.75
            If A = "MMj" Then B = 71.05
            If A = "QQj" Then B = 62.4
            If A = "UUj" Then B = 47.55
            If A = "MMk" Then B = 72.2
            If A = "QQk" Then B = 63.35
            If A = "UUk" Then B = 48.45
            If A = "MMl" Then B = 73.5
            If A = "QQl" Then B = 64.4
            If A = "UUl" Then B = 49.4
            If A = "MMm" Then B = 74.95
            If A = "QQm" Then B = 65.55
            If A = "UUm" Then B = 50.45
            If A = "MMn" Then B = 76.45
            If A = "QQn" Then B = 66.8
            If A = "UUn" Then B = 51.55
            If A = "MMo" Then B = 78.1
            If A = "QQo" Then B = 68.1
            If A = "UUo" Then B = 52.75
            If A = "MMp" Then B = 79.85
            If A = "QQp" Then B = 69.5
            If A = "UUp" Then B = 54.05
            If A = "MMq" Then B = 81.7
            If A = "QQq" Then B = 71.05
            If A = "UUq" Then B = 55.4
            If A = "MMr" Then B = 83.75
            If A = "QQr" Then B = 72.7
            If A = "UUr" Then B = 56.9
            If A = "MMs" Then B = 86
            If A = "QQs" Then B = 74.5
            If A = "UUs" Then B = 58.45
            If A = "MMt" Then B = 88.45
            If A = "QQt" Then B = 76.45
            If A = "UUt" Then B = 60.15
            ' The UU rows stop at step t, so "UUu" and any later UU code match no line and leave B
            ' as it was.
            If A = "MMu" Then B = 91.05
            If A = "QQu" Then B = 78.5
            If A = "MMv" Then B = 93.9
            If A = "QQv" Then B = 80.75
            If A = "MMw" Then B = 96.95
            If A = "QQw" Then B = 83.1
            If A = "MMx" Then B = 100
            If A = "QQx" Then B = 85.55
            If A = "MMy" Then B = 103.3
            If A = "QQy" Then B = 88.1
            If A = "MMz" Then B = 106.7
            If A = "QQz" Then B = 90.8
            ' Past z, only MM codes continue, using non-ASCII step characters. A match needs
            ' exactly these characters in A.
            If A = "MMž" Then B = 110.3
            If A = "MMŸ" Then B = 114
            If A = "MMÀ" Then B = 117.8
            If A = "MMÁ" Then B = 121.8
            If A = "MMÂ" Then B = 125.85
            If A = "MMÃ" Then B = 129.95

            ' B is not reset at the top of the function. A code that matches no line returns
            ' whatever B held on entry.
            Return B
        End Function

    End Class
End Module
