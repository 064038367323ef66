''' <summary>
''' Term and age lists of the designer plans that buy one policy for each maturity age (Pen814,
''' Pen815, SO814815): every term from MinTerm to MaxTerm that matures by MaxMatAge goes to
''' ComboPolTerm, and the maturity ages it gives go to the From and To age lists.
''' </summary>
Module PlanAges
    Public Sub FillTermAges(ByVal F As Object, ByVal MinTerm As Integer, ByVal MaxTerm As Integer, ByVal MaxMatAge As Integer)
        Dim Age As Integer = Val(F.txtAge.Text)
        F.ComboPolTerm.Items.Clear()
        F.txtFromAge.Items.Clear()
        F.txtToAge.Items.Clear()
        For PolTerm As Integer = MinTerm To MaxTerm
            If PolTerm + Age <= MaxMatAge Then
                F.ComboPolTerm.Items.Add(PolTerm)
                F.txtFromAge.Items.Add(PolTerm + Age)
                F.txtToAge.Items.Add(PolTerm + Age)
            End If
        Next
        If F.txtFromAge.Items.Count > 0 Then
            F.txtFromAge.SelectedIndex = 0
            F.txtToAge.SelectedIndex = F.txtToAge.Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Age nearer birthday on the date of commencement, as the plan tables take it.
    ''' </summary>
    Public Function AgeFromDOB(ByVal DOB As Date, ByVal DOC As Date) As Integer
        Return q.CalculateAge(DOB.Day, DOB.Month, DOB.Year, DOC.Day, DOC.Month, DOC.Year, "S")
    End Function
End Module
