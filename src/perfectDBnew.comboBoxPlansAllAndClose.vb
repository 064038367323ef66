' Fills a WinForms ComboBox with plan names from the shared PlanDetails rows, grouped by the
' one-letter category code in column 2 and shown by the name in column 1. A row is kept only when
' the age lies within the inclusive range in columns 8 and 9. In the money back category, a row
' whose column 0 is "192" is also kept only for sex "F". Categories are scanned in the fixed order
' C, E, M, W, T, S, V, and each one that has a match gets a heading item followed by its names.
' comboBoxPlansClose repeats this logic and adds one more condition: column 14 must equal "0".
Partial Module perfectDBnew
    Friend NotInheritable Partial Class PlanDB

        ''' <summary>
        ''' Each category is built in two passes over PlanDetails. A counting pass decides whether
        ''' the heading is needed, then a second pass adds the names, so a heading never appears
        ''' without at least one name below it. Headings go into the same Items collection as plan
        ''' names, so code reading the selection sees them as ordinary items.
        ''' </summary>
        Public Shared Sub comboBoxPlansAll(ByRef comboName As ComboBox, ByVal age As Integer, ByVal sex As String)

            ' Clearing first makes each call replace the list rather than append to it, so calling
            ' it again after age or sex changes leaves no stale entries. With an empty PlanDetails
            ' every loop is skipped and the box ends up empty.
            comboName.Items.Clear()
            ' Reset to 0 before each category's counting pass, so it only ever holds the matches
            ' of the current category.
            Dim count As Integer = 0
            'child plans
            For x = 0 To PlanDetails.Length - 1
                ' Both bounds are inclusive: with 18 in column 8 and 50 in column 9, ages 18, 30
                ' and 50 pass while 17 and 51 do not. And does not short-circuit, so every row has
                ' all three columns read, not just rows with code "C".
                If PlanDetails(x)(2) = "C" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            ' Only zero versus non-zero matters; the empty Then branch skips the whole category,
            ' heading included.
            If count = 0 Then
            Else
                ' The heading is added before its names, so in the list it sits directly above
                ' them.
                comboName.Items.Add("Child Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "C" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        ' Names appear in PlanDetails row order, not sorted.
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Endowment Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "E" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Endowment Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "E" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If


            'money back plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                ' The extra term drops the row whose column 0 is "192" unless sex is exactly "F",
                ' so for sex "M" it is left out. Only this category checks sex; a "192" row under
                ' any other code is listed regardless.
                If PlanDetails(x)(2) = "M" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age And (PlanDetails(x)(0) <> "192" Or sex = "F") Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Money Back Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "M" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        ' This nested test gives the same result as the combined condition in the
                        ' counting pass. If one is changed the other must match, or a heading
                        ' could appear with no names beneath it.
                        If PlanDetails(x)(0) = "192" Then
                            If sex = "F" Then comboName.Items.Add(PlanDetails(x)(1))
                        Else
                            comboName.Items.Add(PlanDetails(x)(1))
                        End If

                    End If

                Next
            End If

            'Whole life plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "W" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Whole Life Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "W" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Term Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "T" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Term Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "T" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Special Investment Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "S" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Special Investment Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "S" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Variable Life Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "V" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
                ' Leaving here rather than falling through changes nothing, since this is the last
                ' category.
                Exit Sub
            Else
                comboName.Items.Add("Variable Life Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "V" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If


        End Sub

        ''' <summary>
        ''' Uses the same two-pass, per-category listing as comboBoxPlansAll, but every test also
        ''' requires column 14 to equal "0". Each name it lists would therefore also be listed by
        ''' comboBoxPlansAll for the same age and sex.
        ''' </summary>
        Public Shared Sub comboBoxPlansClose(ByRef comboName As ComboBox, ByVal age As Integer, ByVal sex As String)


            ' Cleared first for the same reason as in comboBoxPlansAll, so repeated calls do not
            ' accumulate items.
            comboName.Items.Clear()
            Dim count As Integer = 0
            'child plans
            For x = 0 To PlanDetails.Length - 1
                ' The column 14 check is a string comparison against "0" and appears in both
                ' passes of every category. Dropping it from only one pass lets the heading
                ' decision and the added names disagree.
                If PlanDetails(x)(2) = "C" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Child Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "C" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Endowment Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "E" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Endowment Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "E" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If



            'money back plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                ' The sex rule for the "192" row applies here too, on top of the column 14
                ' condition.
                If PlanDetails(x)(2) = "M" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age And (PlanDetails(x)(0) <> "192" Or sex = "F") Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Money Back Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "M" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        ' As in comboBoxPlansAll, this nested form must stay equivalent to the
                        ' counting condition, column 14 check included.
                        If PlanDetails(x)(0) = "192" Then
                            If sex = "F" Then comboName.Items.Add(PlanDetails(x)(1))
                        Else
                            comboName.Items.Add(PlanDetails(x)(1))
                        End If

                    End If

                Next
            End If

            'Whole life plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "W" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Whole Life Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "W" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Term Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "T" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Term Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "T" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Special Investment Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "S" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
            Else
                comboName.Items.Add("Special Investment Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "S" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If

            'Variable Life Plans
            count = 0
            For x = 0 To PlanDetails.Length - 1
                If PlanDetails(x)(2) = "V" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then

                    count += 1
                End If

            Next
            If count = 0 Then
                ' Last category, so exiting here has the same effect as reaching End Sub.
                Exit Sub
            Else
                comboName.Items.Add("Variable Life Plans")
                For x = 0 To PlanDetails.Length - 1
                    If PlanDetails(x)(2) = "V" And PlanDetails(x)(14) = "0" And PlanDetails(x)(8) <= age And PlanDetails(x)(9) >= age Then
                        comboName.Items.Add(PlanDetails(x)(1))
                    End If

                Next
            End If


        End Sub

    End Class
End Module
