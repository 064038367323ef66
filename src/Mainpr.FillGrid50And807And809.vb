' Works out premium amounts for plans 50, 807 and 809 and writes them into grid D1. Each row holds
' one cover line. Columns 3 to 6 hold amounts split over 1, 2, 4 and 12 instalments, and column 8
' holds the single-mode amount. Each routine reads the form inputs, looks up rates through a new
' OleDb connection, fills its rows from top to bottom and calls dototals after each change. Later
' rows are priced from amounts already in the grid, so the order of the blocks matters. TPrate,
' DABrate, cirRATE and PWBRate are declared outside these routines and are shared with them.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prices plan 50 in rows 0 and 4. Row 0 is filled only when the annual amount reaches 1200;
    ''' otherwise rows 0 and 4 are blanked. The proposer fields are checked only after row 0 is
    ''' written, so an early Exit Sub leaves the base amounts in place and row 4 blank.
    ''' </summary>
    Private Sub FILLGRID50()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        '---------------------------------------------------

        Dim Planid, modeN As String
        Dim premTerm, polTerm, AG As Integer

        Planid = txtPlanCode.Text
        ' These are implicit text-to-Integer conversions, so combo text that is not a number makes
        ' these assignments throw.
        polTerm = ComboPolTerm.Text
        premTerm = ComboPPT.Text
        modeN = ComboMode.Text
        AG = 0

        Dim SA As Double = Val(txtSA.Text)

        Dim Prm As Double = 0

        ' AG stays 0 unless the plan code is exactly "50", and the lookup then uses age 0.
        If Planid = "50" Then
            AG = Val(txtLBD.Text)
        End If

        '------------------------------------------------------------------------

        Dim sql As String
        sql = "select rate from TPrates where planno=50 and premterm =" & premTerm & " and age=" & AG

        Dim Conr As OleDbConnection

        Dim cmd As OleDbCommand

        Dim dr As OleDbDataReader

        Conr = New OleDbConnection(m.strConnXLDB)
        If Conr.State = ConnectionState.Open Then Conr.Close()
        Conr.Open()

        cmd = New OleDbCommand(sql, Conr)
        dr = cmd.ExecuteReader

        ' When no rate matches, TPrate stays 0 and Prm becomes negative or zero. The 1200 test
        ' then sends control to the branch that blanks the rows.
        dr.Read()
        TPrate = 0
        If dr.HasRows Then TPrate = dr.Item("rate")

        Conr.Close()
        Conr.Dispose()
        Conr = Nothing
        cmd.Dispose()
        cmd = Nothing

        Dim PTerm As Integer
        PTerm = 0
        Dim VBB As Double = 0
        Dim dissub As Double = 0

        ' The deduction is per thousand of sum assured: 0.5 for 55000 to 100000, 1 above 100000,
        ' and 0 below 55000.
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then
                dissub = 0.5
            Else
                dissub = 1
            End If
        Else
            dissub = 0
        End If

        '-----------------------------------------------------------
        PTerm = 1
        VBB = 1.5
        ' Only the annual amount takes the 1.5% rate reduction. For example, TPrate 40 and SA
        ' 100000 give (40 - 0.6 - 0.5) * 100 = 3890.
        Prm = (TPrate - (TPrate * VBB / 100) - dissub) * SA / 1000
        '-----------------------------------
        If Prm >= 1200 Then
            ' Math.Round uses banker's rounding, so halves go to the even number. With the example
            ' rate, the quarterly amount 3950/4 = 987.5 becomes 988.
            Prm = Math.Round(Prm / PTerm)
            D1.Item(3, 0).Value = Prm

            '------------------------------------
            PTerm = 2
            VBB = 0
            Prm = (TPrate - (TPrate * VBB / 100) - dissub) * SA / 1000
            Prm = Math.Round(Prm / PTerm)
            D1.Item(4, 0).Value = Prm
            '--------------------------------------
            PTerm = 4
            VBB = 0
            Prm = (TPrate - (TPrate * VBB / 100) - dissub) * SA / 1000
            Prm = Math.Round(Prm / PTerm)
            D1.Item(5, 0).Value = Prm
            '-------------------------------------

            D1.Item(3, 4).Value = ""
            ' Row 4 is cleared before it is priced again, so any Exit Sub below leaves it empty
            ' rather than stale.
            D1.Item(4, 4).Value = ""
            D1.Item(5, 4).Value = ""


            dototals()

            If ComboNameTitle2.Text = "" Then
                MsgBox("Proposer's name title blank.", MsgBoxStyle.Information, m.strCompany)
                ComboNameTitle2.Focus()
                Exit Sub
            End If
            If txtLA2.Text = "" Then
                MsgBox("Proposer's Name Blank", MsgBoxStyle.Information, m.strCompany)
                txtLA2.Focus()
                Exit Sub
            End If

            If txtDOB2.Text = "" Then
                MsgBox("Proposer's DOB to be completed.", MsgBoxStyle.Information, m.strCompany)
                txtDOB2.Focus()
                Exit Sub

            End If

            ' Row 4 is priced only when the next-birthday age is given and is at least 18.
            ' Otherwise focus moves to that field.
            If Not (txtNBD2.Text = "" Or Val(txtNBD2.Text) < 18) Then


                Dim diffage As Integer
                Dim NBD2main As Integer

                Dim sqrcol As String
                ' diffage is the number of years until the entry age reaches 18; an entry age of 5
                ' gives duration 13.
                diffage = 18 - Val(txtEntryAge.Text)
                NBD2main = Val(txtNBD2.Text)

                sqrcol = ""

                ' The age band picks the rate column: up to 25, 26–30, 31–35, 36–40, 41–45, and
                ' over 45. Val gives whole ages here, so every age falls in one band.
                If NBD2main < 26 Then
                    sqrcol = "select age025  as PWBrate from PWBrates102and109  where duration =" & diffage
                ElseIf NBD2main > 25 And NBD2main < 31 Then
                    sqrcol = "select age2630 as PWBrate from PWBrates102and109  where duration =" & diffage
                ElseIf NBD2main > 30 And NBD2main < 36 Then
                    sqrcol = "select age3135 as PWBrate from PWBrates102and109  where duration =" & diffage
                ElseIf NBD2main > 35 And NBD2main < 41 Then
                    sqrcol = "select age3640 as PWBrate from PWBrates102and109  where duration =" & diffage
                ElseIf NBD2main > 40 And NBD2main < 46 Then
                    sqrcol = "select age4145 as PWBrate from PWBrates102and109  where duration =" & diffage
                ElseIf NBD2main > 45 Then
                    sqrcol = "select age4650 as PWBrate from PWBrates102and109  where duration =" & diffage

                End If

                Dim cnr As OleDbConnection

                Dim cmdr As OleDbCommand

                Dim drr As OleDbDataReader

                cnr = New OleDbConnection(m.strConnXLDB)
                If cnr.State = ConnectionState.Open Then cnr.Close()
                cnr.Open()

                cmdr = New OleDbCommand(sqrcol, cnr)
                drr = cmdr.ExecuteReader

                drr.Read()
                Dim PropPWBrate As Double = 0
                ' The column is aliased PWBrate. OleDbDataReader name lookup falls back to a
                ' case-insensitive match, so "pwbrate" finds it.
                If drr.HasRows Then PropPWBrate = drr.Item("pwbrate")

                cnr.Close()
                cnr.Dispose()
                cnr = Nothing
                cmdr.Dispose()
                cmdr = Nothing

                ' A rate of 0 unticks row 4, but its amounts are still written below as 0.
                If PropPWBrate <> 0 Then
                    D1.Item(0, 4).Value = True
                Else
                    D1.Item(0, 4).Value = False

                End If
                ' Only the annual column takes the 1.5% reduction. For example, an annual amount
                ' of 3890 at rate 5 gives 3890 * 4.925 / 100 = 191.58, which rounds to 192.
                D1.Item(3, 4).Value = Math.Round((Val(D1.Item(3, 0).Value) * (PropPWBrate - (PropPWBrate * 1.5 / 100))) / 100)
                D1.Item(4, 4).Value = Math.Round((Val(D1.Item(4, 0).Value) * (PropPWBrate) / 100))
                D1.Item(5, 4).Value = Math.Round((Val(D1.Item(5, 0).Value) * (PropPWBrate) / 100))

                dototals()
            Else
                MsgBox("Proposer's age next birth day not complete.", MsgBoxStyle.Information, m.strCompany)
                txtNBD2.Focus()
                Exit Sub

            End If
        Else
            ' When the annual amount is below 1200, both rows are blanked, not zeroed.
            D1.Item(3, 0).Value = ""
            D1.Item(4, 0).Value = ""
            D1.Item(5, 0).Value = ""
            D1.Item(3, 4).Value = ""
            D1.Item(4, 4).Value = ""
            D1.Item(5, 4).Value = ""
            dototals()
        End If


    End Sub

    ''' <summary>
    ''' Prices plan 807 in rows 0 to 4. It may rewrite txtSA to a legal sum assured first. It then
    ''' fills the base row and the rows with DABrate, cirRATE and PWBRate. The S mode uses column 8
    ''' alone; any other mode fills columns 3 to 6.
    ''' </summary>
    Private Sub FillGrid807()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        '---------------------------------------------------

        Dim Planid, modeN As String
        Dim premTerm, polTerm, AG As Integer

        Planid = txtPlanCode.Text
        polTerm = ComboPolTerm.Text
        premTerm = ComboPPT.Text
        modeN = ComboMode.Text
        AG = 0



        If Planid = "807" Then

            ' For plan 807, a sum assured below 100000 is raised to 100000 in the textbox itself.
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"

        End If

        ' The sum assured is rounded down to a multiple of 5000 and written back, so 123456
        ' becomes 120000. Every later Val(txtSA.Text) sees the rounded value.
        If Val(txtSA.Text) Mod 5000 > 0 Then txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 5000

        Dim SA As Double = Val(txtSA.Text)

        Dim Prm As Double = 0

        If Planid = "807" Then


            AG = Val(txtNBD.Text)

        End If

        '------------------------------------------------------------------------

        Dim sql As String
        ' The rate lookup uses policy term, premium term and next-birthday age. AG is 0 unless the
        ' plan code is "807".
        sql = "select rate from TPrates807 where  policyterm =" & polTerm & " and premiumterm =" & premTerm & " and age=" & AG

        Dim Conr As OleDbConnection

        Dim cmd As OleDbCommand

        Dim dr As OleDbDataReader

        Conr = New OleDbConnection(m.strConnXLDB)
        If Conr.State = ConnectionState.Open Then Conr.Close()
        Conr.Open()

        cmd = New OleDbCommand(sql, Conr)
        dr = cmd.ExecuteReader

        dr.Read()
        TPrate = 0
        If dr.HasRows Then TPrate = dr.Item("rate")

        Conr.Close()
        Conr.Dispose()
        Conr = Nothing
        cmd.Dispose()
        cmd = Nothing

        Dim PTerm As Integer
        PTerm = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            PTerm = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            PTerm = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            PTerm = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            PTerm = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            PTerm = 12
        End If

        '-----------------------------------------------------------
        Dim dissub As Double = 0

        If Planid = "807" Then

            If Not Mid(ComboMode.Text, 1, 1) = "Y" Then
                If Mid(ComboMode.Text, 1, 1) <> "H" Then
                    dissub = 0
                Else
                    dissub = 1
                End If
            Else
                dissub = 2
            End If

        End If

        ' The rebate per thousand depends on the rounded sum assured: 4 or 6 for mode S, 2 or 3
        ' for other modes, and 0 below 200000. Because of the multiple-of-5000 rounding, nothing
        ' falls between 495000 and 500000.
        Dim vbprebate As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If Val(txtSA.Text) >= 200000 And Val(txtSA.Text) <= 495000 Then
                vbprebate = 4
            ElseIf Val(txtSA.Text) >= 500000 Then
                vbprebate = 6
            End If
        Else
            If Val(txtSA.Text) >= 200000 And Val(txtSA.Text) <= 495000 Then
                vbprebate = 2
            ElseIf Val(txtSA.Text) >= 500000 Then
                vbprebate = 3
            End If

        End If

        ' For modes other than S, all four mode columns are filled. The rate discount is 2% for
        ' annual, 1% for half-yearly, and none for quarterly or monthly. For example, TPrate 50
        ' and SA 300000 give 14100, 7125, 3600 and 1200.
        If Not Mid(ComboMode.Text, 1, 1) = "S" Then
            PTerm = 1
            dissub = 2

            Prm = ((TPrate - (TPrate * dissub / 100) - vbprebate) * SA / 1000)
            Prm = Math.Round(Prm / PTerm)
            D1.Item(3, 0).Value = Prm

            '------------------------------------
            PTerm = 2
            dissub = 1

            Prm = ((TPrate - (TPrate * dissub / 100) - vbprebate) * SA / 1000)
            Prm = Math.Round(Prm / PTerm)
            D1.Item(4, 0).Value = Prm
            '--------------------------------------
            PTerm = 4
            dissub = 0

            Prm = ((TPrate - (TPrate * dissub / 100) - vbprebate) * SA / 1000)
            Prm = Math.Round(Prm / PTerm)
            D1.Item(5, 0).Value = Prm
            '-------------------------------------
            PTerm = 12
            dissub = 0

            Prm = ((TPrate - (TPrate * dissub / 100) - vbprebate) * SA / 1000)
            Prm = Math.Round(Prm / PTerm)
            D1.Item(6, 0).Value = Prm

            D1.Item(7, 0).Value = "0"
            dototals()

        Else
            ' In mode S, only column 8 gets a value, with no percentage discount, only the rebate.
            dissub = 0
            Prm = (TPrate - (TPrate * dissub / 100) - vbprebate) * SA / 1000
            Prm = Math.Round(Prm / 1)
            D1.Item(8, 0).Value = Prm
            dototals()

        End If
        '----------------------------------------------------------

        Dim sa1 As Double = Val(txtSA.Text)
        ' The sum assured for this row is capped at 5000000 and kept at a multiple of 5000.
        If sa1 > 5000000 Then sa1 = 5000000
        If sa1 Mod 5000 > 0 Then sa1 = sa1 - (sa1 Mod 5000)

        ' The row 1 tick is cleared when sa1 is below 25000, txtLBD is under 18 or txtNBD is over
        ' 50. It is never set true here.
        If sa1 < 25000 Then D1.Item(0, 1).Value = False
        If Val(txtLBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then D1.Item(0, 1).Value = False

        DABrate = 0.5
        ' Row 1 is zeroed when unticked or in mode S. When ticked with a premium term of 1 or
        ' less, row 1 is left unchanged.
        If D1.Item(0, 1).Value = False Or Mid(ComboMode.Text, 1, 1) = "S" Then
            sa1 = 0
            D1.Item(3, 1).Value = "0"
            D1.Item(4, 1).Value = "0"
            D1.Item(5, 1).Value = "0"
            D1.Item(6, 1).Value = "0"
            D1.Item(7, 1).Value = "0"
            D1.Item(8, 1).Value = "0"
            dototals()

        ElseIf Val(ComboPPT.Text) > 1 Then

            ' At 0.5 per thousand, sa1 300000 gives 150, 75, 37.5 and 12.5. Banker's rounding
            ' turns the last two into 38 and 12.
            D1.Item(2, 1).Value = sa1
            D1.Item(3, 1).Value = Math.Round((sa1 * DABrate / 1000))
            D1.Item(4, 1).Value = Math.Round((sa1 * DABrate / 2000))
            D1.Item(5, 1).Value = Math.Round((sa1 * DABrate / 4000))
            D1.Item(6, 1).Value = Math.Round((sa1 * DABrate / 12000))
            D1.Item(7, 1).Value = "0"
            D1.Item(8, 1).Value = "0"


            dototals()
        End If
        '---------------------------------------------------------------

        D1.Item(0, 2).Value = False

        Dim VBBannualPrem As Double = D1.Item(3, 1).Value

        ' Row 2 is unticked just above, so this block always runs and row 2 always adds 0 to the
        ' PWB sums below.
        If D1.Item(0, 2).Value = False Then
            VBBannualPrem = 0
            D1.Item(2, 2).Value = 0
            D1.Item(3, 2).Value = 0
            D1.Item(4, 2).Value = 0
            D1.Item(5, 2).Value = 0
            D1.Item(6, 2).Value = 0
            D1.Item(7, 2).Value = 0
            D1.Item(8, 2).Value = 0


            dototals()
        End If


        '---------------------------------------------------------------
        Dim ERCrider As Double = 0
        If Val(txtLBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then D1.Item(0, 1).Value = False

        ' AG1 is txtNBD for adults and txtLBD for minors. The row 3 tick is cleared when AG1 plus
        ' the policy term exceeds 60.
        Dim AG1 As Integer
        AG1 = 0
        If Val(txtLBD.Text) >= 18 Then
            AG1 = Val(txtNBD.Text)
        Else
            AG1 = Val(txtLBD.Text)
        End If

        If AG1 + Val(ComboPolTerm.Text) > 60 Then D1.Item(0, 3).Value = False

        If Mid(ComboMode.Text, 1, 1) = "S" Then
            ' The minimum policy term for row 3 is 8 in mode S and 10 otherwise.
            If Val(ComboPolTerm.Text) < 8 Then D1.Item(0, 3).Value = False
        End If
        If Not Mid(ComboMode.Text, 1, 1) = "S" Then
            If Val(ComboPolTerm.Text) < 10 Then D1.Item(0, 3).Value = False
        End If

        ' The cover amount comes from row 3 column 2 if that is positive, and from the sum assured
        ' otherwise. It is raised to 50000, lowered to the sum assured, capped at 500000 and
        ' rounded down to 10000. For example, 123456 becomes 120000. When row 3 is unticked,
        ' ERCrider stays 0 and every row 3 amount below is 0.
        If D1.Item(0, 3).Value = True Then
            ERCrider = Val(txtSA.Text)
            If Not IsDBNull(D1.Item(2, 3).Value) And Val(D1.Item(2, 3).Value) > 0 Then

                ERCrider = Val(D1.Item(2, 3).Value)
            End If

            If ERCrider < 50000 Then
                ERCrider = 50000
            ElseIf ERCrider > Val(txtSA.Text) Then
                ERCrider = Val(txtSA.Text)
            End If

            If ERCrider > 500000 Then
                ERCrider = 500000
            End If

            If ERCrider Mod 10000 > 0 Then ERCrider = ERCrider - (ERCrider Mod 10000)

        End If

        ' calcirRate807 runs before cirRATE is read in the lines below.
        calcirRate807()
        D1.Item(2, 3).Value = ERCrider

        ' The rebate is 0.25 for 100000–199999 and 0.5 from 200000; only the S branch uses it.
        If ERCrider > 99999 And ERCrider < 200000 Then
            vbprebate = 0.25
        ElseIf ERCrider > 199999 Then
            vbprebate = 0.5
        Else
            vbprebate = 0
        End If

        If Mid(ComboMode.Text, 1, 1) = "S" Then

            D1.Item(2, 3).Value = ERCrider
            D1.Item(8, 3).Value = Math.Round(ERCrider * (cirRATE - vbprebate) / 1000)
            dototals()

        Else
            D1.Item(2, 3).Value = ERCrider

            ' Annual takes 2% off cirRATE and half-yearly 1%. For example, 120000 at cirRATE 4
            ' gives 120000 * 3.92 / 1000 = 470.4, which rounds to 470.
            D1.Item(3, 3).Value = Math.Round(ERCrider * (cirRATE - (cirRATE * 2 / 100)) / 1000)
            D1.Item(4, 3).Value = Math.Round(ERCrider * (cirRATE - (cirRATE * 1 / 100)) / 2000)
            D1.Item(5, 3).Value = Math.Round(ERCrider * (cirRATE) / 4000)
            D1.Item(6, 3).Value = Math.Round(ERCrider * (cirRATE) / 12000)

            dototals()

        End If
        '---------------------------------------------------------

        calPWBRate()

        ' In mode S, row 4 column 8 is set to "0" whether or not row 4 is ticked.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            D1.Item(8, 4).Value = "0"
        End If

        '-----------

        If Not D1.Item(0, 4).Value = False Then
            Dim Pwbp As Double
            ' Each mode's PWB amount is PWBRate percent of the sum of rows 0, 1 and 2 in that
            ' column. Row 3 is not part of the sum, and column 8 is not priced here.
            Pwbp = Val(D1.Item(3, 0).Value) + Val(D1.Item(3, 1).Value) + Val(D1.Item(3, 2).Value)
            D1.Item(3, 4).Value = Math.Round(Pwbp * PWBRate / 100)

            Dim Pwbp1 As Double
            Pwbp1 = Val(D1.Item(4, 0).Value) + Val(D1.Item(4, 1).Value) + Val(D1.Item(4, 2).Value)
            D1.Item(4, 4).Value = Math.Round(Pwbp1 * PWBRate / 100)

            Dim Pwbp2 As Double
            Pwbp2 = Val(D1.Item(5, 0).Value) + Val(D1.Item(5, 1).Value) + Val(D1.Item(5, 2).Value)
            D1.Item(5, 4).Value = Math.Round(Pwbp2 * PWBRate / 100)

            Dim Pwbp3 As Double
            Pwbp3 = Val(D1.Item(6, 0).Value) + Val(D1.Item(6, 1).Value) + Val(D1.Item(6, 2).Value)
            D1.Item(6, 4).Value = Math.Round(Pwbp3 * PWBRate / 100)

            Dim Pwbp4 As Double
            Pwbp4 = Val(D1.Item(7, 0).Value) + Val(D1.Item(7, 1).Value) + Val(D1.Item(7, 2).Value)
            D1.Item(7, 4).Value = Math.Round(Pwbp4 * PWBRate / 100)

            dototals()
        Else
            ERCrider = 0
            ' When row 4 is unticked, all of its columns, including the cover amount, are set to
            ' 0.
            D1.Item(2, 4).Value = 0
            D1.Item(3, 4).Value = 0
            D1.Item(4, 4).Value = 0
            D1.Item(5, 4).Value = 0
            D1.Item(6, 4).Value = 0
            D1.Item(7, 4).Value = 0
            D1.Item(8, 4).Value = 0


            dototals()
        End If


    End Sub


    ''' <summary>
    ''' For plan 809, no rate lookup is done: the premium typed in txtPrm goes straight into the
    ''' single-mode column of row 0, next to the sum assured.
    ''' </summary>
    Private Sub fillgrid809()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        D1.Item(8, 0).Value = txtPrm.Text
        dototals()

    End Sub

    '------------------------------------------------------------------------

End Class
