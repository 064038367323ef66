' Maps a three-character code to a fixed Double rate through a chain of exact string comparisons,
' with no arithmetic and no state besides the variable B that the matching line writes. Keys fall
' into groups that share a doubled uppercase letter from S to Z. Each group's third character runs
' from S through Z and then on into lowercase letters. Within a group the rates climb as that
' character advances, and each later group starts lower and ends one key earlier than the one
' before. A code outside the table leaves B untouched.
Option Strict Off
Option Explicit On

Partial Module TPrates
    Partial Class TPRateTables

        ''' <summary>
        ''' Every If below runs on each call, since none uses ElseIf or exits early, so a hit costs
        ''' the same as a miss. Keys such as SSS and SSs differ only in case, so they stay distinct
        ''' only under binary string comparison. Under Option Compare Text, the later matching line
        ''' would overwrite the earlier one.
        ''' </summary>
        Public Shared Function Plan103(ByVal A As String) As Double
            ' SS group: the third character runs from S to Z and then from a to v. The step
            ' between rates grows along the group, from 0.05 between SSS and SST to 1.9 between
            ' SSu and SSv.
            If A = "SSS" Then B = 61.15
            If A = "SST" Then B = 61.2
            If A = "SSU" Then B = 61.3
            If A = "SSV" Then B = 61.4
            If A = "SSW" Then B = 61.5
            If A = "SSX" Then B = 61.6
            If A = "SSY" Then B = 61.8
            If A = "SSZ" Then B = 61.95
            If A = "SSa" Then B = 62.2
            If A = "SSb" Then B = 62.45
            If A = "SSc" Then B = 62.75
            If A = "SSd" Then B = 63.1
            If A = "SSe" Then B = 63.45
            If A = "SSf" Then B = 63.9
            If A = "SSg" Then B = 64.35
            If A = "SSh" Then B = 64.9
            If A = "SSi" Then B = 65.5
            If A = "SSj" Then B = 66.15
            If A = "SSk" Then B = 66.85
            If A = "SSl" Then B = 67.65
            If A = "SSm" Then B = 68.55
            If A = "SSn" Then B = 69.5
            If A = "SSo" Then B = 70.55
            If A = "SSp" Then B = 71.7
            If A = "SSq" Then B = 72.95
            If A = "SSr" Then B = 74.35
            If A = "SSs" Then B = 75.85
            If A = "SSt" Then B = 77.45
            If A = "SSu" Then B = 79.25
            If A = "SSv" Then B = 81.15
            ' TT group ends at u, one key short of SS. For example, Plan103("TTc") matches only
            ' this line and returns 59.2, lower than the 62.75 for SSc.
            If A = "TTS" Then B = 57.5
            If A = "TTT" Then B = 57.55
            If A = "TTU" Then B = 57.65
            If A = "TTV" Then B = 57.75
            If A = "TTW" Then B = 57.85
            If A = "TTX" Then B = 58
            If A = "TTY" Then B = 58.15
            If A = "TTZ" Then B = 58.35
            If A = "TTa" Then B = 58.6
            If A = "TTb" Then B = 58.85
            If A = "TTc" Then B = 59.2
            If A = "TTd" Then B = 59.55
            If A = "TTe" Then B = 59.9
            If A = "TTf" Then B = 60.35
            If A = "TTg" Then B = 60.85
            If A = "TTh" Then B = 61.4
            If A = "TTi" Then B = 62.05
            If A = "TTj" Then B = 62.7
            If A = "TTk" Then B = 63.45
            If A = "TTl" Then B = 64.25
            If A = "TTm" Then B = 65.15
            If A = "TTn" Then B = 66.15
            If A = "TTo" Then B = 67.2
            If A = "TTp" Then B = 68.4
            If A = "TTq" Then B = 69.7
            If A = "TTr" Then B = 71.1
            If A = "TTs" Then B = 72.65
            If A = "TTt" Then B = 74.3
            If A = "TTu" Then B = 76.1
            ' UU group ends at t. Because each comparison is against the whole string, a padded "
            ' UUS" or a two-character "UU" matches nothing and falls through to the final
            ' assignment.
            If A = "UUS" Then B = 54.2
            If A = "UUT" Then B = 54.25
            If A = "UUU" Then B = 54.35
            If A = "UUV" Then B = 54.45
            If A = "UUW" Then B = 54.6
            If A = "UUX" Then B = 54.75
            If A = "UUY" Then B = 54.9
            If A = "UUZ" Then B = 55.15
            If A = "UUa" Then B = 55.35
            If A = "UUb" Then B = 55.65
            If A = "UUc" Then B = 56
            If A = "UUd" Then B = 56.35
            If A = "UUe" Then B = 56.75
            If A = "UUf" Then B = 57.2
            If A = "UUg" Then B = 57.75
            If A = "UUh" Then B = 58.3
            If A = "UUi" Then B = 58.95
            If A = "UUj" Then B = 59.65
            If A = "UUk" Then B = 60.4
            If A = "UUl" Then B = 61.25
            If A = "UUm" Then B = 62.15
            If A = "UUn" Then B = 63.2
            If A = "UUo" Then B = 64.3
            If A = "UUp" Then B = 65.5
            If A = "UUq" Then B = 66.8
            If A = "UUr" Then B = 68.25
            If A = "UUs" Then B = 69.8
            If A = "UUt" Then B = 71.5
            ' VV group ends at s. Its first rate, 51.3, sits below the 54.2 for UUS, continuing
            ' the drop from group to group.
            If A = "VVS" Then B = 51.3
            If A = "VVT" Then B = 51.35
            If A = "VVU" Then B = 51.45
            If A = "VVV" Then B = 51.6
            If A = "VVW" Then B = 51.75
            If A = "VVX" Then B = 51.9
            If A = "VVY" Then B = 52.1
            If A = "VVZ" Then B = 52.3
            If A = "VVa" Then B = 52.55
            If A = "VVb" Then B = 52.85
            If A = "VVc" Then B = 53.2
            If A = "VVd" Then B = 53.6
            If A = "VVe" Then B = 54
            If A = "VVf" Then B = 54.5
            If A = "VVg" Then B = 55
            If A = "VVh" Then B = 55.6
            If A = "VVi" Then B = 56.25
            If A = "VVj" Then B = 57
            If A = "VVk" Then B = 57.75
            If A = "VVl" Then B = 58.65
            If A = "VVm" Then B = 59.6
            If A = "VVn" Then B = 60.65
            If A = "VVo" Then B = 61.75
            If A = "VVp" Then B = 63
            If A = "VVq" Then B = 64.35
            If A = "VVr" Then B = 65.8
            If A = "VVs" Then B = 67.4
            ' WW group ends at r. WWW is the key with all three letters equal here, as SSS and TTT
            ' are in theirs, and it returns 49.15.
            If A = "WWS" Then B = 48.7
            If A = "WWT" Then B = 48.8
            If A = "WWU" Then B = 48.9
            If A = "WWV" Then B = 49.05
            If A = "WWW" Then B = 49.15
            If A = "WWX" Then B = 49.35
            If A = "WWY" Then B = 49.55
            If A = "WWZ" Then B = 49.8
            If A = "WWa" Then B = 50.05
            If A = "WWb" Then B = 50.4
            If A = "WWc" Then B = 50.75
            If A = "WWd" Then B = 51.15
            If A = "WWe" Then B = 51.55
            If A = "WWf" Then B = 52.05
            If A = "WWg" Then B = 52.6
            If A = "WWh" Then B = 53.2
            If A = "WWi" Then B = 53.9
            If A = "WWj" Then B = 54.65
            If A = "WWk" Then B = 55.45
            If A = "WWl" Then B = 56.35
            If A = "WWm" Then B = 57.3
            If A = "WWn" Then B = 58.4
            If A = "WWo" Then B = 59.55
            If A = "WWp" Then B = 60.8
            If A = "WWq" Then B = 62.2
            If A = "WWr" Then B = 63.65
            ' XX group ends at q. The last step, from 58.85 for XXp to 60.25 for XXq, is 1.4.
            If A = "XXS" Then B = 46.35
            If A = "XXT" Then B = 46.45
            If A = "XXU" Then B = 46.6
            If A = "XXV" Then B = 46.7
            If A = "XXW" Then B = 46.9
            If A = "XXX" Then B = 47.05
            If A = "XXY" Then B = 47.3
            If A = "XXZ" Then B = 47.55
            If A = "XXa" Then B = 47.8
            If A = "XXb" Then B = 48.15
            If A = "XXc" Then B = 48.5
            If A = "XXd" Then B = 48.9
            If A = "XXe" Then B = 49.4
            If A = "XXf" Then B = 49.9
            If A = "XXg" Then B = 50.45
            If A = "XXh" Then B = 51.1
            If A = "XXi" Then B = 51.8
            If A = "XXj" Then B = 52.55
            If A = "XXk" Then B = 53.4
            If A = "XXl" Then B = 54.3
            If A = "XXm" Then B = 55.3
            If A = "XXn" Then B = 56.4
            If A = "XXo" Then B = 57.6
            If A = "XXp" Then B = 58.85
            If A = "XXq" Then B = 60.25
            ' YY group ends at p, with rates running from 44.25 up to 57.15.
            If A = "YYS" Then B = 44.25
            If A = "YYT" Then B = 44.35
            If A = "YYU" Then B = 44.5
            If A = "YYV" Then B = 44.65
            If A = "YYW" Then B = 44.8
            If A = "YYX" Then B = 45
            If A = "YYY" Then B = 45.25
            If A = "YYZ" Then B = 45.5
            If A = "YYa" Then B = 45.8
            If A = "YYb" Then B = 46.15
            If A = "YYc" Then B = 46.5
            If A = "YYd" Then B = 46.95
            If A = "YYe" Then B = 47.45
            If A = "YYf" Then B = 47.95
            If A = "YYg" Then B = 48.55
            If A = "YYh" Then B = 49.2
            If A = "YYi" Then B = 49.9
            If A = "YYj" Then B = 50.7
            If A = "YYk" Then B = 51.55
            If A = "YYl" Then B = 52.5
            If A = "YYm" Then B = 53.5
            If A = "YYn" Then B = 54.6
            If A = "YYo" Then B = 55.85
            If A = "YYp" Then B = 57.15
            ' ZZ group is the last and shortest, ending at o. A key past that, such as ZZp, is not
            ' in the table and leaves B as it was.
            If A = "ZZS" Then B = 42.35
            If A = "ZZT" Then B = 42.45
            If A = "ZZU" Then B = 42.6
            If A = "ZZV" Then B = 42.75
            If A = "ZZW" Then B = 42.9
            If A = "ZZX" Then B = 43.15
            If A = "ZZY" Then B = 43.35
            If A = "ZZZ" Then B = 43.65
            If A = "ZZa" Then B = 43.95
            If A = "ZZb" Then B = 44.3
            If A = "ZZc" Then B = 44.7
            If A = "ZZd" Then B = 45.15
            If A = "ZZe" Then B = 45.65
            If A = "ZZf" Then B = 46.2
            If A = "ZZg" Then B = 46.8
            If A = "ZZh" Then B = 47.45
            If A = "ZZi" Then B = 48.2
            If A = "ZZj" Then B = 49
            If A = "ZZk" Then B = 49.9
            If A = "ZZl" Then B = 50.85
            If A = "ZZm" Then B = 51.9
            If A = "ZZn" Then B = 53.05
            If A = "ZZo" Then B = 54.25
            ' Assigning to the function name sets the return value. When no line matched, this
            ' call never wrote B, so the result is whatever B already held. An A of Nothing
            ' compares equal to an empty string, matches no key and ends here the same way.
            Plan103 = B
        End Function
    End Class
End Module
