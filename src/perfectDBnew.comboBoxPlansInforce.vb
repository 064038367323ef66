' Fills a ComboBox with the plans in the shared PlanDetails table that a person of a given age may
' take, grouped under category headings. Each of the two methods walks the table once per category
' code, in the fixed order C, E, M, W, T, S, V, P. For each code it first counts matching rows and
' then, only if some match, adds a heading string followed by the column 1 name of every matching
' row. A row matches when column 2 holds the category code, column 14 is "1", and the age lies
' between columns 8 and 9 inclusive. Both methods read PlanDetails without changing it, so it must
' be filled before either is called; they differ only in the pension group, which only
' comboBoxPlansInforcenew adds.
Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Partial Module perfectDBnew

    Partial Class PlanDB

        ''' <summary>
        ''' Rebuilds the list for the given age and sex. Sex matters only for the Money Back row
        ''' whose column 0 is "192", which is listed only when sex is "F".
        ''' </summary>
        Public Shared Sub comboBoxPlansInforcenew(ByRef comboName As ComboBox, ByVal age As Integer, ByVal sex As String)
            ' Clearing first means each call replaces the list; if no row matches in any category,
            ' the combo ends up empty.
            comboName.Items.Clear()
            Dim count As Integer = 0
            For n = 0 To PlanDetails.Length - 1
                ' Because And does not short-circuit, all four tests run for every row, so every
                ' row needs at least 15 entries or index 14 throws. The age test is inclusive at
                ' both ends: with column 8 = 18 and column 9 = 50, ages 18 and 50 pass while 17
                ' and 51 do not.
                If PlanDetails(n)(2) = "C" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            ' The count pass only decides whether to show the heading, so a category with no
            ' matching row gets neither heading nor names. The same count-then-add pattern repeats
            ' for each later category, each with its own code and heading.
            If count <> 0 Then
                comboName.Items.Add("Child Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "C" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        ' Names are added in table order, so under each heading the list follows
                        ' the row order of PlanDetails.
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "E" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Endowment Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "E" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "M" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Money Back Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "M" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        ' Row "192" is filtered by sex only here, when names are added. The count
                        ' above does not look at sex, so this row still counts toward showing the
                        ' Money Back heading.
                        If PlanDetails(n)(0) = "192" Then
                            ' For any other sex value the row is left out, while the remaining
                            ' Money Back rows are still listed.
                            If sex = "F" Then
                                comboName.Items.Add(PlanDetails(n)(1))
                            End If
                        Else
                            comboName.Items.Add(PlanDetails(n)(1))
                        End If
                    End If
                Next
            End If
            ' Resetting count gives each category a fresh tally. Without it, a nonzero total left
            ' from an earlier category would show the next heading even when that category has no
            ' matching rows.
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "W" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Whole Life Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "W" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "T" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Term Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "T" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "S" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Special Investment Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "S" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "V" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Variable Life Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "V" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "P" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            ' Pension is the last category, so leaving the method here when nothing matches has
            ' the same effect as skipping the block, as the other categories do.
            If count = 0 Then Exit Sub
            comboName.Items.Add("Pension Plans")
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "P" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    comboName.Items.Add(PlanDetails(n)(1))
                End If
            Next
        End Sub

        ''' <summary>
        ''' Builds the same grouped list as comboBoxPlansInforcenew for categories C through V,
        ''' including the "192" sex rule, but adds no Pension heading or pension plan names.
        ''' </summary>
        Public Shared Sub comboBoxPlansInforce(ByRef comboName As ComboBox, ByVal age As Integer, ByVal sex As String)
            ' As in the other method, clearing first makes each call replace the list rather than
            ' append to it.
            comboName.Items.Clear()
            Dim count As Integer = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "C" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Child Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "C" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "E" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Endowment Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "E" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "M" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Money Back Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "M" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        ' The "192" row appears only when sex is "F", matching the rule in
                        ' comboBoxPlansInforcenew.
                        If PlanDetails(n)(0) = "192" Then
                            If sex = "F" Then
                                comboName.Items.Add(PlanDetails(n)(1))
                            End If
                        Else
                            comboName.Items.Add(PlanDetails(n)(1))
                        End If
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "W" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Whole Life Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "W" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "T" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Term Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "T" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "S" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Special Investment Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "S" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            count = 0
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "V" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
            If count <> 0 Then
                comboName.Items.Add("Variable Life Plans")
                For n = 0 To PlanDetails.Length - 1
                    If PlanDetails(n)(2) = "V" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                        comboName.Items.Add(PlanDetails(n)(1))
                    End If
                Next
            End If
            ' count is not reset before this pass, and nothing is added to the combo after it. The
            ' pension rows therefore affect only the local count, and the list ends with the
            ' Variable Life group, or with an earlier group if that one is empty.
            For n = 0 To PlanDetails.Length - 1
                If PlanDetails(n)(2) = "P" And PlanDetails(n)(14) = "1" And PlanDetails(n)(8) <= age And PlanDetails(n)(9) >= age Then
                    count += 1
                End If
            Next
        End Sub

    End Class

End Module
