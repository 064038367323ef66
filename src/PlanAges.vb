''' <summary>
''' Term and age lists of the designer plans that buy one policy for each maturity age (Pen814,
''' Pen815, SO814815): every term from MinTerm to MaxTerm that matures by MaxMatAge goes to
''' ComboPolTerm, and the maturity ages it gives go to the From and To age lists.
''' </summary>
Module PlanAges
    Public Sub FillTermAges(ByVal F As Form, ByVal MinTerm As Integer, ByVal MaxTerm As Integer, ByVal MaxMatAge As Integer)
        Dim Age As Integer = Val(F.Controls.Find("txtAge", True)(0).Text)
        Dim ComboPolTerm As ComboBox = F.Controls.Find("ComboPolTerm", True)(0)
        Dim txtFromAge As ComboBox = F.Controls.Find("txtFromAge", True)(0)
        Dim txtToAge As ComboBox = F.Controls.Find("txtToAge", True)(0)
        ComboPolTerm.Items.Clear()
        txtFromAge.Items.Clear()
        txtToAge.Items.Clear()
        For PolTerm As Integer = MinTerm To MaxTerm
            If PolTerm + Age <= MaxMatAge Then
                ComboPolTerm.Items.Add(PolTerm)
                txtFromAge.Items.Add(PolTerm + Age)
                txtToAge.Items.Add(PolTerm + Age)
            End If
        Next
        If txtFromAge.Items.Count > 0 Then
            txtFromAge.SelectedIndex = 0
            txtToAge.SelectedIndex = txtToAge.Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Age nearer birthday on the date of commencement, as the plan tables take it.
    ''' </summary>
    Public Function AgeFromDOB(ByVal DOB As Date, ByVal DOC As Date) As Integer
        Return q.CalculateAge(DOB.Day, DOB.Month, DOB.Year, DOC.Day, DOC.Month, DOC.Year, "S")
    End Function
End Module
