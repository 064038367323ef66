' Prices two plans into the D1 grid from the form's inputs. Each routine reads plan code, term,
' mode and sum assured from the controls, looks up a per-thousand rate in an OleDb table into
' TPrate, and writes rounded premiums to row 0. Row 0 uses columns 3 to 7 for the instalment
' modes, or column 8 for a single premium, with column 2 holding the sum assured. Row 1 gets a
' flat one-per-thousand amount when its column-0 checkbox is set. A successful run unchecks rows 2
' to 4. dototals is called after each batch of grid changes.
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the grid for plan 114. A dependent age is required and is banded into the rate lookup;
    ''' an empty or non-numeric age shows a message and returns before any premium is written.
    ''' </summary>
    Private Sub FillGrid114()
        ' Row 1's sum assured is cleared first, so it reads zero if validation below exits early.
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True '  Main
        ' Copied as typed, before the 50000 floor below is applied to the text box.
        D1.Item(2, 0).Value = txtSA.Text

        Dim PT, PPT, Term As Int32
        Dim Modee As String
        Dim sumins As Double
        Dim PlanCode As String


        PlanCode = txtPlanCode.Text
        ' Assigning combo text to Int32 converts implicitly; non-numeric text raises a conversion
        ' error here.
        PT = ComboPolTerm.Text
        PPT = ComboPPT.Text
        Modee = ComboMode.Text

        Term = 0


        ' The floor is written back into the text box, so the user sees the adjusted sum assured.
        If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"

        sumins = Val(txtSA.Text)
        Dim Amount As Double
        Amount = 0
        ' For plan 114 the table's age key is the rounded txtNBD value; any other plan code leaves
        ' it 0.
        If PlanCode = "114" Then Term = System.Math.Round(Val(txtNBD.Text))

        If txtEntryAge2.Text = "" Then
            MsgBox("Please calculate Dependent's Age", MsgBoxStyle.Information, m.strCompany)
            txtEntryAge2.Focus()
            Exit Sub
        Else
            If IsNumeric(txtEntryAge2.Text) = True Then
                Dim D As Integer
                D = System.Math.Round(Val(txtEntryAge2.Text))
                Dim Sql As String
                Sql = ""
                ' Bands the dependent age into the Hage key: under 10 becomes 9, 10 to 19 becomes
                ' 19, 20 and over becomes 99. For example, 14.6 rounds to 15 and becomes 19.
                If D >= 10 Then
                    If D > 9 And D < 20 Then
                        D = 19
                    Else
                        D = 99
                    End If
                Else : D = 9
                End If

                ' The rate is keyed by policy term, the rounded txtNBD age and the dependent age
                ' band.
                Sql = "select premium from TPrates114 where term=" & Val(PT) & " and age=" & Term & " and  Hage=" & D
                Dim ConnXL As New OleDbConnection(m.strConnXLDB)
                If ConnXL.State = ConnectionState.Open Then ConnXL.Close()
                ConnXL.Open()
                Dim cmd As OleDbCommand = New OleDbCommand(Sql, ConnXL)
                Dim dr As OleDbDataReader
                dr = cmd.ExecuteReader()
                ' When no row matches, HasRows is False and TPrate stays 0.
                dr.Read()
                TPrate = 0
                If dr.HasRows = True Then TPrate = dr.Item("premium")

                ConnXL.Close()
                ConnXL.Dispose()
                ConnXL = Nothing
                cmd.Dispose()
                cmd = Nothing

                Dim mp As Integer
                mp = 0
                If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "Y" Then
                    mp = 1
                Else
                    If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "S" Then
                        mp = 1
                    Else
                        If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "H" Then
                            mp = 2
                        Else
                            If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "Q" Then
                                mp = 4
                            Else
                                If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "M" Then
                                    mp = 12
                                End If
                            End If
                        End If
                    End If
                End If
                Dim PT2 As Double
                PT2 = 0
                If PlanCode = "114" Then

                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        PT2 = 3
                    Else
                        If Mid(ComboMode.Text, 1, 1) <> "H" Then
                            If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 3) = "Mon" Then PT2 = -5 Else PT2 = 0
                        Else
                            PT2 = 1.5
                        End If
                    End If

                End If

                Dim TPrate2 As Double
                TPrate2 = 0
                ' Sum-assured rebate per thousand: 0 below 55000, 1 from 55000 to 100000, 2 above;
                ' mode S never gets it.
                If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "S" Then
                    TPrate2 = 0
                Else
                    If sumins >= 55000 Then
                        If sumins >= 55000 And sumins <= 100000 Then
                            TPrate2 = 1
                        Else
                            TPrate2 = 2
                        End If
                    Else
                        TPrate2 = 0
                    End If
                End If

                ' Each mode cell is (TPrate − TPrate·PT2/100 − TPrate2)·SA/1000 divided by
                ' instalments per year. Yearly takes 3% off, half-yearly 1.5% off over 2,
                ' quarterly over 4 and monthly over 12. With TPrate 50, SA 100000 and rebate 1,
                ' yearly is (50 − 1.5 − 1)·100 = 4750.
                mp = 1
                PT2 = 3
                Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
                Amount = System.Math.Round(Amount / mp)
                D1.Item(3, 0).Value = Amount


                mp = 2
                PT2 = 1.5
                Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
                ' Math.Round sends halves to the even neighbour: half-yearly (50 − 0.75 − 1)·100/2
                ' = 2412.5 becomes 2412.
                Amount = System.Math.Round(Amount / mp)
                D1.Item(4, 0).Value = Amount

                mp = 4
                PT2 = 0
                Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
                Amount = System.Math.Round(Amount / mp)
                D1.Item(5, 0).Value = Amount


                mp = 12
                PT2 = 0
                Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
                Amount = System.Math.Round(Amount / mp)
                D1.Item(6, 0).Value = Amount


                mp = 12
                ' A negative PT2 adds a 5% loading to this second monthly column: (50 + 2.5 −
                ' 1)·100/12 = 429.17, shown as 429.
                PT2 = -5
                Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
                Amount = System.Math.Round(Amount / mp)
                D1.Item(7, 0).Value = Amount

                dototals()

                D1.Item(0, 1).Value = True
                ' Row 1 is offered only when both txtNBD and txtLBD are at least 18; otherwise it
                ' is unchecked and zeroed.
                If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then D1.Item(0, 1).Value = False

                sumins = Val(txtSA.Text)

                ' The cap applies only to row 1; row 0 was priced on the uncapped amount.
                If sumins > 5000000 Then sumins = 5000000
                If Not D1.Item(0, 1).Value = True Then
                    D1.Item(2, 1).Value = 0
                    D1.Item(3, 1).Value = 0
                    D1.Item(4, 1).Value = 0
                    D1.Item(5, 1).Value = 0
                    D1.Item(6, 1).Value = 0
                    D1.Item(7, 1).Value = 0

                    dototals()
                Else
                    D1.Item(2, 1).Value = sumins
                    ' Row 1 charges 1 per thousand spread by mode: SA 200000 gives 200, 100, 50,
                    ' 17 and 17.
                    D1.Item(3, 1).Value = System.Math.Round(1 * sumins / 1000)
                    D1.Item(4, 1).Value = System.Math.Round(1 * sumins / 2000)
                    D1.Item(5, 1).Value = System.Math.Round(1 * sumins / 4000)
                    D1.Item(6, 1).Value = System.Math.Round(1 * sumins / 12000)
                    D1.Item(7, 1).Value = System.Math.Round(1 * sumins / 12000)
                    dototals()
                End If


                D1.Item(0, 2).Value = False
                D1.Item(0, 3).Value = False
                D1.Item(0, 4).Value = False
                dototals()
            Else
                MsgBox("Dependent's age invalid", MsgBoxStyle.Information, m.strCompany)
                txtEntryAge2.Focus()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Fills the grid for plan 136. It requires the proposer's title and name, then takes a
    ''' regular-premium path or a single-premium path depending on premium term and mode.
    ''' </summary>
    Private Sub FILLGRID136()
        ' Cleared first so row 1's sum assured is zero if a name check below exits.
        D1.Item(2, 1).Value = 0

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
        Dim PlanCode As String
        Dim PT, PPT, Term, AGE As Int32
        Dim Modee As String
        Dim sumins As Double
        PlanCode = txtPlanCode.Text
        PT = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        Modee = ComboMode.Text
        ' Val returns a Double and the Int32 assignment rounds it, so 34.5 becomes 34 and 35.5
        ' becomes 36.
        AGE = Val(txtNBD.Text)

        If PlanCode = "136" Then
            ' The 50000 floor applies only when the plan code is 136; other codes skip it.
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"

        End If
        ' Rounds the sum assured down to a multiple of 25000 and writes it back: 130000 becomes
        ' 125000, and 60000 becomes 50000.
        If Val(txtSA.Text) Mod 25000 > 0 Then
            txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 25000)
        End If

        sumins = Val(txtSA.Text)

        Dim Amount As Double
        Amount = 0
        ' Premium term "01" or a mode starting with S takes the single-premium path further down;
        ' everything else is priced per instalment here and returns early.
        If Not (ComboPPT.Text = "01" Or Mid(Modee, 1, 1) = "S") Then


            Dim Sql As String
            Sql = "select rate from TPrates where planno=136 and  " _
                  & "term =" & PT & " and  premterm =" & PPT & " and age=" & AGE
            Dim ConnXL As New OleDbConnection(m.strConnXLDB)
            If ConnXL.State = ConnectionState.Open Then ConnXL.Close()
            ConnXL.Open()
            Dim cmd As OleDbCommand = New OleDbCommand(Sql, ConnXL)
            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader()
            dr.Read()
            TPrate = 0
            If dr.HasRows = True Then TPrate = dr.Item("rate")

            ConnXL.Close()
            ConnXL.Dispose()
            ConnXL = Nothing
            cmd.Dispose()
            cmd = Nothing

            Dim mp As Integer
            mp = 0
            If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "Y" Then
                mp = 1
            Else
                If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "H" Then
                    mp = 2
                Else
                    If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "Q" Then
                        mp = 4
                    Else
                        If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "M" Then
                            mp = 12
                        Else
                            If Microsoft.VisualBasic.Mid(ComboMode.Text, 1, 1) = "S" Then
                                mp = 1
                            End If
                        End If
                    End If
                End If
            End If
            Dim PT2 As Double
            PT2 = 0
            Dim TPrate2 As Double

            TPrate2 = 0
            ' Rebate per thousand by band: 0 below 100000, 1 up to 249999, 2 up to 499999, 3 up to
            ' 1999999, 4 up to 4999999, and 5 from 5000000.
            If sumins < 100000 Then
                TPrate2 = 0
            Else
                If sumins >= 100000 And sumins < 250000 Then
                    TPrate2 = 1
                Else
                    If sumins >= 250000 And sumins < 500000 Then
                        TPrate2 = 2
                    Else
                        If sumins >= 500000 And sumins < 2000000 Then
                            TPrate2 = 3
                        Else
                            If sumins >= 2000000 And sumins < 5000000 Then
                                TPrate2 = 4
                            Else
                                If sumins >= 5000000 Then
                                    TPrate2 = 5
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            D1.Item(2, 0).Value = txtSA.Text
            mp = 1
            PT2 = 3
            ' Same formula as plan 114. With TPrate 60, SA 250000 and rebate 2, yearly is (60 −
            ' 1.8 − 2)·250 = 14050, and half-yearly 14275/2 = 7137.5 rounds to 7138.
            Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
            Amount = System.Math.Round(Amount / mp)
            D1.Item(3, 0).Value = Amount
            mp = 2
            PT2 = 1.5
            Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
            Amount = System.Math.Round(Amount / mp)
            D1.Item(4, 0).Value = Amount
            mp = 4
            PT2 = 0
            Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
            Amount = System.Math.Round(Amount / mp)
            D1.Item(5, 0).Value = Amount
            mp = 12
            PT2 = 0
            Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
            Amount = System.Math.Round(Amount / mp)
            D1.Item(6, 0).Value = Amount
            mp = 12
            ' Here the loading is 0.05%, not 5%: (60 + 0.03 − 2)·250/12 = 1208.96, shown as 1209.
            PT2 = -0.05
            Amount = (TPrate - TPrate * PT2 / 100 - TPrate2) * sumins / 1000
            Amount = System.Math.Round(Amount / mp)
            D1.Item(7, 0).Value = Amount
            dototals()
            ' Row 1 keeps its current checkbox state; it is filled only if already ticked, using
            ' the rounded sum assured with no upper cap.
            If D1.Item(0, 1).Value = True Then

                D1.Item(2, 1).Value = txtSA.Text
                D1.Item(3, 1).Value = System.Math.Round(Val(txtSA.Text) / 1000)
                D1.Item(4, 1).Value = System.Math.Round(Val(txtSA.Text) / 2000)
                D1.Item(5, 1).Value = System.Math.Round(Val(txtSA.Text) / 4000)
                D1.Item(6, 1).Value = System.Math.Round(Val(txtSA.Text) / 12000)
                D1.Item(7, 1).Value = System.Math.Round(Val(txtSA.Text) / 12000)
                dototals()
            End If

            D1.Item(0, 2).Value = False
            D1.Item(0, 3).Value = False
            D1.Item(0, 4).Value = False
            Exit Sub
        End If

        Dim Sql1 As String

        ' The single-premium rate is always looked up with premium term 1, whatever the combo
        ' shows.
        Sql1 = "select rate from TPrates where planno=136 and term = " & PT & " and premterm=1 and age = " & AGE

        Dim ConnXL1 As New OleDbConnection(m.strConnXLDB)
        If ConnXL1.State = ConnectionState.Open Then ConnXL1.Close()
        ConnXL1.Open()
        Dim cmd1 As OleDbCommand = New OleDbCommand(Sql1, ConnXL1)
        Dim dr1 As OleDbDataReader
        dr1 = cmd1.ExecuteReader()
        dr1.Read()
        TPrate = 0
        If dr1.HasRows = True Then TPrate = dr1.Item("rate")

        ConnXL1.Close()
        ConnXL1.Dispose()
        ConnXL1 = Nothing
        cmd1.Dispose()
        cmd1 = Nothing

        Dim Pt3 As Double
        Pt3 = 0
        ' Large-sum rebate per thousand: 1 from 500000, 1.5 from 2000000 and 2 from 5000000;
        ' nothing below 500000.
        If sumins >= 500000 And sumins < 2000000 Then
            Pt3 = 1
        Else
            If sumins >= 2000000 And sumins < 5000000 Then
                Pt3 = 1.5
            Else
                If sumins >= 5000000 Then
                    Pt3 = 2
                End If
            End If
        End If

        ' A single premium is the rate less the rebate times the sum in thousands: TPrate 400 on
        ' 1000000 gives 399·1000 = 399000.
        Amount = (TPrate - (Pt3)) * sumins / 1000
        Amount = System.Math.Round(Amount)
        ' Only column 8 of row 0 is written on this path; columns 3 to 7 keep whatever they held.
        D1.Item(8, 0).Value = Amount
        D1.Item(2, 0).Value = sumins
        dototals()
        ' No rider rows are offered with a single premium, so rows 1 to 4 are all unchecked.
        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False
    End Sub

End Class
