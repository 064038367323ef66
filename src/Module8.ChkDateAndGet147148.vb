' Checks that a date string with day, month and year at fixed character positions names a real
' calendar day, blanks the text of text and combo boxes on a form, and looks up a value in one of
' two fixed tables. The date check works only on substrings and numeric conversion, and it shows a
' message box only when the day or month is out of range. Each table lookup rebuilds its whole
' array on every call and then writes the selected entry into the shared NewSystem147148rate, so
' the lookup called last decides that value.
Partial Module Module8
    Partial Friend NotInheritable Class u
        Public Shared Function ChkDate(ByVal sDate As String, ByVal DateFormatIndian As Boolean) As Boolean
            Dim bReturn As Boolean = False
            Dim strMonth As String
            Dim strDate As String
            Dim strYear
            Dim flag1 As Boolean = False
            Dim flag2 As Boolean = False
            Dim AlertMsg As String
            Try
                bReturn = True
                AlertMsg = ""
                ' The positions are fixed: the day is characters 1–2, the month is characters 4–5
                ' and the year starts at character 7, so "05/11/2023" gives day "05", month "11"
                ' and year "2023"; characters 3 and 6 are never read.
                strMonth = Mid(sDate, 4, 2)
                strDate = Mid(sDate, 1, 2)
                strYear = Mid(sDate, 7, 11)
                ' A blank or non-numeric part returns False with no message box, unlike the range
                ' failures below.
                If Trim(strDate) = "" Or Trim(strMonth) = "" Or Trim(strYear) = "" Then
                    bReturn = False
                Else
                    If IsNumeric(strDate) = False Or IsNumeric(strMonth) = False Or IsNumeric(strYear) = False Then
                        bReturn = False
                    Else
                        ' The month must be 1 to 12; any other value, such as "13", shows the
                        ' month message and returns False.
                        If CDbl(strMonth) > 0 And CDbl(strMonth) <= 12 Then
                            If CDbl(strMonth) = 1 Or CDbl(strMonth) = 3 Or CDbl(strMonth) = 5 Or CDbl(strMonth) = 7 Or CDbl(strMonth) = 8 Or CDbl(strMonth) = 10 Or CDbl(strMonth) = 12 Then
                                'if month = 1 or 3 or 5 or 7 or 8 or 10 or 12
                                If CDbl(strDate) <= 0 Or CDbl(strDate) > 31 Then
                                    ' AlertMsg starts empty and at most one range branch runs, so
                                    ' each message box shows a single line.
                                    AlertMsg = AlertMsg & "Enter Days Between 1 TO 31" & Chr(13) & Chr(10)
                                    MsgBox(AlertMsg, MsgBoxStyle.Information)
                                    bReturn = False
                                    flag1 = True
                                End If
                            ElseIf CDbl(strMonth) = 4 Or CDbl(strMonth) = 6 Or CDbl(strMonth) = 9 Or CDbl(strMonth) = 11 Then
                                If CDbl(strDate) <= 0 Or CDbl(strDate) > 30 Then
                                    AlertMsg = AlertMsg & "Enter Days Between 1 TO 30" & Chr(13) & Chr(10)
                                    MsgBox(AlertMsg, MsgBoxStyle.Information)
                                    bReturn = False
                                    flag1 = True
                                End If
                            ElseIf CDbl(strMonth) = 2 And (strYear Mod 4 <> 0 Or (strYear Mod 100 = 0 And strYear Mod 400 <> 0)) Then
                                ' February reaches this 28-day branch only in a non-leap year,
                                ' meaning a year not divisible by 4, or a century year not
                                ' divisible by 400; for "29/02/2023", 2023 Mod 4 is 3, so day 29
                                ' fails.
                                If CDbl(strDate) <= 0 Or CDbl(strDate) > 28 Then
                                    AlertMsg = AlertMsg & "Enter Days Between 1 TO 28" & Chr(13) & Chr(10)
                                    MsgBox(AlertMsg, MsgBoxStyle.Information)
                                    bReturn = False
                                    flag1 = True
                                End If
                            Else
                                ' Only a leap-year February reaches this branch, because every
                                ' other month from 1 to 12 is matched above; for "29/02/2000",
                                ' 2000 Mod 400 is 0, so day 29 passes.
                                If CDbl(strDate) <= 0 Or CDbl(strDate) > 29 Then
                                    AlertMsg = AlertMsg & "Enter Days Between 1 TO 29" & Chr(13) & Chr(10)
                                    MsgBox(AlertMsg, MsgBoxStyle.Information)
                                    bReturn = False
                                    flag1 = True
                                End If
                            End If
                            If flag1 = False Then
                                If flag1 = False Then
                                    If flag1 = False Then
                                        If flag1 = False Then
                                            flag1 = True
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            AlertMsg = AlertMsg & "Enter Months Between 1 TO 12" & Chr(13) & Chr(10)
                            MsgBox(AlertMsg, MsgBoxStyle.Information)
                            bReturn = False
                            flag1 = True
                        End If
                    End If
                End If

            Catch ex As Exception
                ' Any exception raised inside the checks gives False with no message box.
                bReturn = False
                flag2 = True
            End Try
            ' Every path returns bReturn. If an exception came before any message, the first pass
            ' sets flag1 and the second pass returns bReturn, which the Catch set to False.
            Do
                If Not (flag1 = False And flag2 = True) Then
                    flag1 = False
                    ChkDate = bReturn
                    Exit Do
                End If
                If flag2 = False And False Then
                    flag1 = False
                Else
                    flag1 = True
                End If
            Loop While flag1 = True

        End Function

        ''' <summary>
        ''' Among the controls that GetChildControls returns, only TextBox and ComboBox instances
        ''' are cleared, and every other control type keeps its contents; the function returns 0 as
        ''' an untyped Object result.
        ''' </summary>
        Public Shared Function FrmControlClear(ByRef frm As Form)
            Dim t As Control
            For Each t In GetChildControls(frm)
                If TypeOf t Is TextBox Then
                    t.Text = String.Empty
                ElseIf TypeOf t Is ComboBox Then
                    t.Text = String.Empty
                End If
            Next
            Return 0
        End Function
        Public Shared Sub get147148(ByVal par)
            ' The array is allocated anew with indices 0 to 36 on each call, replacing any earlier
            ' contents; indices 0, 1 and 36 are never assigned, so they hold 0.0. The values fall
            ' as the index rises, so par 2 gives 521.25, par 10 gives 99.65 and par 35 gives 21.8.
            ' A par outside 0 to 36 raises an index error before NewSystem147148rate is changed.
            T147148 = New Double(0 To 36) {}
            T147148(35) = 21.8
            T147148(34) = 22.7
            T147148(33) = 23.65
            T147148(32) = 24.7
            T147148(31) = 25.8
            T147148(30) = 26.95
            T147148(29) = 28.2
            T147148(28) = 29.55
            T147148(27) = 31
            T147148(26) = 32.55
            T147148(25) = 34.25
            T147148(24) = 36.1
            T147148(23) = 38.1
            T147148(22) = 40.25
            T147148(21) = 42.65
            T147148(20) = 45.3
            T147148(19) = 48.15
            T147148(18) = 51.4
            T147148(17) = 54.95
            T147148(16) = 59
            T147148(15) = 63.55
            T147148(14) = 68.7
            T147148(13) = 74.7
            T147148(12) = 81.65
            T147148(11) = 89.8
            T147148(10) = 99.65
            T147148(9) = 110.8
            T147148(8) = 125.55
            T147148(7) = 144.5
            T147148(6) = 169.75
            T147148(5) = 205.1
            T147148(4) = 256.45
            T147148(3) = 344.25
            T147148(2) = 521.25
            'get rate of interest----------
            NewSystem147148rate = T147148(par)
        End Sub

        Public Shared Sub get147148_1(ByVal par)
            ' This method uses the same layout as get147148 with a second table, whose values fall
            ' from 974.2 at index 2 to 293.9 at index 35; par 10 gives 740.95, and indices 0, 1
            ' and 36 give 0.0. It writes the same NewSystem147148rate as get147148.
            T147148_1 = New Double(0 To 36) {}
            T147148_1(35) = 293.9
            T147148_1(34) = 304.85
            T147148_1(33) = 316.25
            T147148_1(32) = 328.15
            T147148_1(31) = 340.5
            T147148_1(30) = 353.4
            T147148_1(29) = 366.85
            T147148_1(28) = 380.8
            T147148_1(27) = 395.3
            T147148_1(26) = 410.4
            T147148_1(25) = 426.05
            T147148_1(24) = 442.35
            T147148_1(23) = 459.25
            T147148_1(22) = 476.75
            T147148_1(21) = 494.95
            T147148_1(20) = 513.8
            T147148_1(19) = 533.3
            T147148_1(18) = 553.5
            T147148_1(17) = 574.4
            T147148_1(16) = 596.05
            T147148_1(15) = 618.35
            T147148_1(14) = 641.4
            T147148_1(13) = 665.2
            T147148_1(12) = 689.7
            T147148_1(11) = 715
            T147148_1(10) = 740.95
            T147148_1(9) = 767.7
            T147148_1(8) = 795.15
            T147148_1(7) = 823.3
            T147148_1(6) = 852.2
            T147148_1(5) = 881.7
            T147148_1(4) = 911.95
            T147148_1(3) = 942.75
            T147148_1(2) = 974.2
            'get rate of interest----------
            NewSystem147148rate = T147148_1(par)

        End Sub
    End Class
End Module
