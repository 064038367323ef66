' Works out a policy term from a plan code and a paying term. Plans in a fixed list keep the
' paying term as their policy term. For any other non-empty plan, the passed-in policy term goes
' through a series of rules keyed on plan and paying term. The rules run in order, and a later
' match overwrites an earlier one.
Partial Public Class X
    Public Shared Function TermByPayingTerm(Plan As String, PayingTerm As String, PolicyTerm As String) As String
        Dim Pterm As String = PayingTerm


        ' A plan found in this list returns PayingTerm unchanged, before any other rule is
        ' checked.
        Dim limitedPay() As String = {"1", "2", "3", "5", "11", "14", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "34", "39", "41", "43", "44", "45", "46", "47", "50", "51", "52", "53", "58", "60", "61", "73", "74", "75", "76", "77", "78", "79", "80", "81", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "101", "102", "103", "104", "105", "109", "110", "111", "112", "113", "114", "115", "116", "117", "121", "122", "123", "124", "125", "126", "128", "129", "131", "132", "133", "135", "136", "137", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "152", "153", "154", "155", "156", "157", "158", "160", "164", "165", "166", "169", "171", "172", "173", "174", "177", "179", "180", "181", "190", "191", "192", "193", "194", "197", "802", "803", "805", "806", "807", "811", "812", "814", "815", "818", "822", "823", "827", "832", "835", "837", "838", "843", "844", "901", "902", "903", "904", "914", "915", "932", "935", "943", "944"}

        For Each s In limitedPay
            If s = Plan Then
                Return Pterm
            End If
        Next

        ' An empty Plan skips every rule, so the caller's PolicyTerm comes back as given.
        If Not Plan.Equals("") Then

            If Plan.Equals("820") OrElse Plan.Equals("920") Then
                PolicyTerm = "20"
            End If

            If Plan.Equals("821") OrElse Plan.Equals("921") Then
                PolicyTerm = "25"
            End If

            If Plan.Equals("106") OrElse Plan.Equals("167") OrElse Plan.Equals("833") OrElse Plan.Equals("933") Then
                ' Convert.ToInt32 throws FormatException if PayingTerm is not an integer string;
                ' for example, plan 833 with PayingTerm "12" gives "15".
                PolicyTerm = Convert.ToString(Convert.ToInt32(PayingTerm) + 3)
            End If

            If Plan.Equals("107") OrElse Plan.Equals("184") OrElse Plan.Equals("185") OrElse Plan.Equals("804") OrElse Plan.Equals("834") OrElse Plan.Equals("934") Then
                PolicyTerm = Convert.ToString(Convert.ToInt32(PayingTerm) + 5)
            End If

            If Plan.Equals("178") Then
                PolicyTerm = "15"
            End If

            ' Plan 167 first gets PayingTerm plus 3 above, then this fixed 25, which the
            ' paying-term rules below can still overwrite.
            If Plan.Equals("167") Then
                PolicyTerm = "25"
            End If

            ' These rules apply to every plan not in the list and override the plan rules above;
            ' for example, plan 107 with PayingTerm "6" gets 11 from the plus-5 rule, then 10
            ' here.
            If Pterm.Equals("3") Then
                PolicyTerm = "5"
            ElseIf Pterm.Equals("6") Then
                PolicyTerm = "10"
            ElseIf Pterm.Equals("10") Then
                PolicyTerm = "15"
            ElseIf Pterm.Equals("12") Then
                ' Plan 106 with PayingTerm "12" keeps its PayingTerm-plus-3 value of 15.
                If Not Plan = "106" Then
                    PolicyTerm = "20"
                End If
            ElseIf Pterm.Equals("16") Then
                PolicyTerm = "25"
            End If

            If Plan.Equals("159") Then
                ' The result equals PayingTerm plus 8; for example, "10" gives 26 - 8 = 18.
                PolicyTerm = Convert.ToString(26 - (18 - Convert.ToInt32(PayingTerm)))
            End If

            If Plan.Equals("48") Then
                PolicyTerm = Convert.ToString((Convert.ToInt32(PayingTerm) + 5))
            End If

            If Plan.Equals("108") Then
                PolicyTerm = "25"
            End If

            If Plan.Equals("75") Then
                PolicyTerm = "20"
            End If

            If Plan.Equals("93") Then
                PolicyTerm = "25"
            End If

            If Plan.Equals("847") OrElse Plan.Equals("947") Then
                PolicyTerm = Convert.ToString(Convert.ToInt32(PayingTerm) + 4)
            End If

            If Plan.Equals("836") OrElse Plan.Equals("936") Then
                ' This overrides the generic mapping, so PayingTerm "10" becomes 16 instead of 15.
                If Pterm.Equals("10") Then
                    PolicyTerm = "16"
                ElseIf Pterm.Equals("15") Then
                    PolicyTerm = "21"
                ElseIf Pterm.Equals("16") Then
                    PolicyTerm = "25"
                End If
            End If

            If Plan.Equals("841") Then
                ' Plan 841 gets its own mapping, where "15" gives 24; other paying terms keep
                ' their earlier results.
                If Pterm.Equals("10") Then
                    PolicyTerm = "16"
                ElseIf Pterm.Equals("12") Then
                    PolicyTerm = "20"
                ElseIf Pterm.Equals("15") Then
                    PolicyTerm = "24"
                End If
            End If


        End If
        ' The result is PolicyTerm after all overwrites, or the caller's value if no rule matched.
        Return PolicyTerm
    End Function

End Class
