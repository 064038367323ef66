' Fills the grid D1 with premium figures for plan codes 2, 5 and 8. Each method takes the sum from
' txtSA and a rate from the TPrates table, writes row 0's premium cells, then decides row 1 and
' clears the check cells of rows 2 to 4. The rate found is left in the field TPrate, and dototals
' is called after row cells are written. Cells are addressed as (column, row). Column 0 holds each
' row's True/False flag, column 2 the sum, and columns 3 to 8 the premiums.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

#Region "GRID FILLS-----------------------"
    ''' <summary>
    ''' Looks up the rate for the plan code and age, then spreads it over five payment columns. Row
    ''' 1 is filled only for an age of 18 or more.
    ''' </summary>
    Private Sub FillGrid002()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        ' The sum goes in as raw text, while the premiums below use Val of it. Empty text gives 0
        ' there, so every premium comes out 0.
        D1.Item(2, 0).Value = txtSA.Text
        Dim myPrem As Integer
        Dim mySA As Double
        Dim AddFact, extraloading As Double
        Dim mycmd As OleDbCommand
        Dim myConn As OleDbConnection
        Dim myReader As OleDbDataReader
        Dim strSelect As String
        Dim strCode As String = txtPlanCode.Text
        ' ComboPolTerm and ComboPPT must hold whole numbers, since the implicit conversion to
        ' Integer throws on other text. Val, used elsewhere, instead yields 0 for empty or
        ' non-numeric text.
        Dim strPT As Integer = ComboPolTerm.Text
        Dim strPPT As Integer = ComboPPT.Text
        Dim strMode As String = ComboMode.Text
        Dim myage As Integer = 0
        mySA = Val(txtSA.Text)
        Dim C1 As Double = 0

        ' Age stays 0 unless the plan code text is exactly "2", so the lookup then asks for the
        ' age-0 rate.
        If strCode = "2" Then
            myage = Val(txtNBD.Text)
        End If

        strSelect = "select rate from TPrates where planno=" & Val(strCode) & " and age=" & myage
        myConn = New OleDbConnection(m.strConnXLDB)
        If myConn.State = ConnectionState.Open Then myConn.Close()
        myConn.Open()
        mycmd = New OleDbCommand(strSelect, myConn)
        myReader = mycmd.ExecuteReader()
        ' Read moves to the first row. When none matches, HasRows is False and TPrate stays 0,
        ' leaving only the loading term in each premium.
        myReader.Read()
        ' TPrate is a form field, so after this method it still holds the last rate looked up.
        TPrate = 0
        If myReader.HasRows = True Then
            TPrate = myReader("rate")
        End If
        myConn.Close()
        myConn.Dispose()
        myConn = Nothing
        mycmd.Dispose()
        mycmd = Nothing
        myPrem = 0
        AddFact = 0
        extraloading = 0

        ' Any mode whose text starts with S gets no loading, whatever the sum.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            extraloading = 0
        Else

            ' Loading is per thousand and is taken off the rate. 55000 to 100000 inclusive takes
            ' 1, any sum above 100000 takes 2, and below 55000 takes none.
            If mySA >= 55000 Then
                If mySA >= 55000 And mySA <= 100000 Then
                    extraloading = 1
                Else
                    extraloading = 2
                End If
            Else
                extraloading = 0
            End If
        End If
        myPrem = 1
        AddFact = 3
        ' Each premium is the rate, less AddFact percent of it and less the loading, per thousand
        ' of sum. It is then divided by the instalment count myPrem and rounded. With rate 50, sum
        ' 100000 and loading 1, column 3 is (50 - 1.5 - 1) x 100 = 4750.
        C1 = (((TPrate - (TPrate * AddFact / 100)) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(3, 0).Value = C1
        myPrem = 2
        AddFact = 1.5
        ' With the same figures, column 4 is (50 - 0.75 - 1) x 100 / 2 = 2412.5. Math.Round rounds
        ' halves to even, so this becomes 2412.
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(4, 0).Value = C1
        myPrem = 4
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(5, 0).Value = C1
        myPrem = 12
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(6, 0).Value = C1
        myPrem = 12
        ' A negative AddFact raises the rate: 50 + 2.5 - 1 = 51.5, so column 7 is 5150 / 12,
        ' rounded to 429, against 408 in column 6.
        AddFact = -5
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(7, 0).Value = C1
        dototals()


        ' Row 1 is checked only when Val of txtNBD is 18 or more. Its sum is capped at 5000000,
        ' and its premiums are a flat 1 per thousand split over the same instalment counts.
        If Val(txtNBD.Text) >= 18 Then
            D1.Item(0, 1).Value = True
            Dim mainSA As Double = Val(txtSA.Text)
            If mainSA > 5000000 Then
                mainSA = 5000000
            End If
            D1.Item(2, 1).Value = mainSA
            ' A sum of 6000000 is capped to 5000000, giving 5000, 2500, 1250, 417 and 417.
            D1.Item(3, 1).Value = Math.Round(mainSA * 1 / 1000)
            D1.Item(4, 1).Value = Math.Round(mainSA * 1 / 2000)
            D1.Item(5, 1).Value = Math.Round(mainSA * 1 / 4000)
            D1.Item(6, 1).Value = Math.Round(mainSA * 1 / 12000)
            D1.Item(7, 1).Value = Math.Round(mainSA * 1 / 12000)
            dototals()
            ' Rows 2 to 4 are unchecked in both branches.
            D1.Item(0, 2).Value = False
            D1.Item(0, 3).Value = False
            D1.Item(0, 4).Value = False
            dototals()

        Else
            ' Under 18 the row is unchecked and every amount cell is zeroed, so no earlier values
            ' stay in the grid.
            D1.Item(0, 1).Value = False
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0
            dototals()
            D1.Item(0, 2).Value = False
            D1.Item(0, 3).Value = False
            D1.Item(0, 4).Value = False
        End If

    End Sub

    ''' <summary>
    ''' Works as FillGrid002 for plan code 5, except for two things. The rate lookup also matches
    ''' the premium-paying term, and row 1 needs two ages of 18 or more.
    ''' </summary>
    Private Sub FillGrid005()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        Dim myPrem As Integer
        Dim mySA As Double
        Dim AddFact, extraloading As Double
        Dim mycmd As OleDbCommand
        Dim myConn As OleDbConnection
        Dim myReader As OleDbDataReader
        Dim strSelect As String
        Dim strCode As String = txtPlanCode.Text
        Dim strPT As Integer = ComboPolTerm.Text
        Dim strPPT As Integer = ComboPPT.Text
        Dim strMode As String = ComboMode.Text
        Dim myage As Integer = 0
        mySA = Val(txtSA.Text)
        Dim C1 As Double = 0

        If strCode = "5" Then
            myage = Val(txtNBD.Text)
        End If

        ' premterm is matched against the number from ComboPPT, so one age can have a separate
        ' rate for each term.
        strSelect = "select rate from TPrates where planno=" & Val(strCode) & " and age=" & myage & "and premterm=" & strPPT
        myConn = New OleDbConnection(m.strConnXLDB)
        If myConn.State = ConnectionState.Open Then myConn.Close()
        myConn.Open()
        mycmd = New OleDbCommand(strSelect, myConn)
        myReader = mycmd.ExecuteReader()
        myReader.Read()
        TPrate = 0
        If myReader.HasRows = True Then
            TPrate = myReader("rate")
        End If
        myConn.Close()
        myConn.Dispose()
        myConn = Nothing
        mycmd.Dispose()
        mycmd = Nothing
        myPrem = 0
        AddFact = 0
        extraloading = 0

        If Mid(ComboMode.Text, 1, 1) = "S" Then
            extraloading = 0
        Else

            If mySA >= 55000 Then
                If mySA >= 55000 And mySA <= 100000 Then
                    extraloading = 1
                Else
                    extraloading = 2
                End If
            Else
                extraloading = 0
            End If
        End If
        myPrem = 1
        AddFact = 3
        C1 = (((TPrate - (TPrate * AddFact / 100)) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(3, 0).Value = C1
        myPrem = 2
        AddFact = 1.5
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(4, 0).Value = C1
        myPrem = 4
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(5, 0).Value = C1
        myPrem = 12
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(6, 0).Value = C1
        myPrem = 12
        AddFact = -5
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        D1.Item(7, 0).Value = C1
        dototals()


        D1.Item(0, 1).Value = True
        ' Row 1 stays checked only when both txtNBD and txtLBD give 18 or more. Empty text gives 0
        ' through Val and so unchecks it.
        If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then
            D1.Item(0, 1).Value = False
        End If

        Dim mainSA As Double = Val(txtSA.Text)
        If mainSA > 5000000 Then
            mainSA = 5000000
        End If
        ' The branch reads back the check cell just set, so the flag decided above alone chooses
        ' between zeroing and filling.
        If Not D1.Item(0, 1).Value = True Then
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0
            dototals()
        Else
            D1.Item(2, 1).Value = mainSA
            D1.Item(3, 1).Value = Math.Round(mainSA * 1 / 1000)
            D1.Item(4, 1).Value = Math.Round(mainSA * 1 / 2000)
            D1.Item(5, 1).Value = Math.Round(mainSA * 1 / 4000)
            D1.Item(6, 1).Value = Math.Round(mainSA * 1 / 12000)
            D1.Item(7, 1).Value = Math.Round(mainSA * 1 / 12000)
            dototals()
        End If

        ' Rows 2 to 4 are unchecked after dototals has already run for row 1.
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

    End Sub

    ''' <summary>
    ''' For plan code 8 a single premium is written, into column 8 of row 0, and every other row is
    ''' unchecked.
    ''' </summary>
    Private Sub FillGrid008()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        Dim myPrem As Integer
        Dim mySA As Double
        Dim AddFact, extraloading As Double
        Dim mycmd As OleDbCommand
        Dim myConn As OleDbConnection
        Dim myReader As OleDbDataReader
        Dim strSelect As String
        Dim strCode As String = txtPlanCode.Text
        Dim strPT As Integer = ComboPolTerm.Text
        Dim strPPT As Integer = ComboPPT.Text
        Dim strMode As String = ComboMode.Text
        Dim myage As Integer = 0
        mySA = Val(txtSA.Text)
        Dim C1 As Double = 0

        If strCode = "8" Then
            myage = Val(txtNBD.Text)
        End If

        strSelect = "select rate from TPrates where planno=" & Val(strCode) & " and age=" & myage & "and premterm=" & strPPT
        myConn = New OleDbConnection(m.strConnXLDB)
        If myConn.State = ConnectionState.Open Then myConn.Close()
        myConn.Open()
        mycmd = New OleDbCommand(strSelect, myConn)
        myReader = mycmd.ExecuteReader()
        myReader.Read()
        TPrate = 0
        If myReader.HasRows = True Then
            TPrate = myReader("rate")
        End If
        myConn.Close()
        myConn.Dispose()
        myConn = Nothing
        mycmd.Dispose()
        mycmd = Nothing
        myPrem = 0
        AddFact = 0
        extraloading = 0

        ' The loading bands match the other methods, but the payment mode is not checked here, so
        ' every mode gets them.
        If mySA >= 55000 Then
            If mySA >= 55000 And mySA <= 100000 Then
                extraloading = 1
            Else
                extraloading = 2
            End If
        Else
            extraloading = 0
        End If

        ' Each assignment to C1 replaces the one before. Only the last value, with one instalment
        ' and no AddFact, reaches the grid.
        myPrem = 1
        AddFact = 3
        C1 = (((TPrate - (TPrate * AddFact / 100)) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        myPrem = 2
        AddFact = 1.5
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        myPrem = 4
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        myPrem = 12
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        myPrem = 12
        AddFact = -5
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)
        myPrem = 1
        AddFact = 0
        C1 = ((TPrate - (TPrate * AddFact / 100) - extraloading) * mySA / 1000)
        C1 = Math.Round(C1 / myPrem)

        ' With rate 50, sum 200000 and loading 2, the cell gets (50 - 2) x 200 = 9600.
        D1.Item(8, 0).Value = C1

        dototals()

        ' Row 1 is never filled for this plan. Its check cell is cleared along with those of rows
        ' 2 to 4.
        D1.Item(0, 1).Value = False
        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

    End Sub

#End Region

End Class
