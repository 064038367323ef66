' Works out annuity instalment amounts when the annuity type changes, builds an agent commission
' chart from the premium grid, and refreshes the plan list when the commencement date changes. For
' each payment mode the annuity code first sets the shared field Penrate through calval and then
' adds a rate addition from ddd or ddd1. Those helpers round the amount down to a whole thousand
' and write it back, so each calval call must come before its addition.
Imports System.Data.SQLite
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 skips all work and leaves the four mode boxes as they were. Plan 189 bases the
    ''' amounts on the premium; every other plan uses the maturity amount.
    ''' </summary>
    Private Sub ComboAnnuityType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboAnnuityType.SelectedIndexChanged
        PenType = ComboAnnuityType.SelectedIndex
        pensionType.Text = PenType
        If txtPlanCode.Text = "189" Then
            If PenType <> 0 Then
                ' The age passed is NBD plus policy term plus one: NBD 30 and term 10 give "41",
                ' read back with Val in calval.
                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "Y", Val(PenType))
                Penrate = Penrate + ddd1(Val(txtPrm.Text), "Y")
                ' Penrate is applied per thousand and split by instalments per year: 50000 at rate
                ' 60 gives 3000 yearly, 1500 half-yearly, 750 quarterly and 250 monthly.
                txtY.Text = Math.Round((Val(txtPrm.Text) * Penrate) / 1000)
                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "H", Val(PenType))
                Penrate = Penrate + ddd1(Val(txtPrm.Text), "H")
                txtH.Text = Math.Round((Val(txtPrm.Text) * Penrate) / 2000)

                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "Q", Val(PenType))
                Penrate = Penrate + ddd1(Val(txtPrm.Text), "Q")
                txtQ.Text = Math.Round((Val(txtPrm.Text) * Penrate) / 4000)

                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "M", Val(PenType))
                Penrate = Penrate + ddd1(Val(txtPrm.Text), "M")
                txtM.Text = Math.Round((Val(txtPrm.Text) * Penrate) / 12000)


            End If
        Else
            ' Same sequence as the plan 189 branch, but on txtMatAmt through ddd.
            If PenType <> 0 Then
                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "Y", Val(PenType))
                Penrate = Penrate + ddd(Val(txtMatAmt.Text), "Y")
                txtY.Text = Math.Round((Val(txtMatAmt.Text) * Penrate) / 1000)

                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "H", Val(PenType))
                Penrate = Penrate + ddd(Val(txtMatAmt.Text), "H")
                txtH.Text = Math.Round((Val(txtMatAmt.Text) * Penrate) / 2000)

                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "Q", Val(PenType))
                Penrate = Penrate + ddd(Val(txtMatAmt.Text), "Q")
                txtQ.Text = Math.Round((Val(txtMatAmt.Text) * Penrate) / 4000)

                calval((Val(txtNBD.Text) + Val(ComboPolTerm.Text) + 1), "M", Val(PenType))
                Penrate = Penrate + ddd(Val(txtMatAmt.Text), "M")
                txtM.Text = Math.Round((Val(txtMatAmt.Text) * Penrate) / 12000)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Penrate is overwritten here, so any addition from an earlier mode is discarded before the
    ''' next mode adds its own.
    ''' </summary>
    Private Sub calval(ByVal AGE As String, ByVal Modes As String, ByVal PType As Integer)
        Penrate = AllCal.JeevanSeltavexFinalTable810w(Val(AGE), Val(PType), Modes)
    End Sub
    ''' <summary>
    ''' Truncates to the lower thousand, for example 52750 to 52000, and writes that into txtMatAmt
    ''' before the caller multiplies by it. The addition is looked up on the truncated amount.
    ''' </summary>
    Private Function ddd(ByVal Maturity As Integer, ByVal modes As String) As Double
        Dim ratefi As Double = 0
        Dim G As String
        G = modes
        txtMatAmt.Text = Maturity - (Maturity Mod 1000)
        Maturity = Maturity - (Maturity Mod 1000)
        ratefi = AllCal.plan810rateadditions(Maturity, modes)
        Return ratefi


    End Function
    ''' <summary>
    ''' Same as ddd, but rounds and rewrites txtPrm.
    ''' </summary>
    Private Function ddd1(ByVal Maturity As Integer, ByVal modes As String) As Double
        Dim ratefi As Double = 0
        Dim G As String
        G = modes
        txtPrm.Text = Maturity - (Maturity Mod 1000)
        Maturity = Maturity - (Maturity Mod 1000)
        ratefi = AllCal.plan810rateadditions(Maturity, modes)
        Return ratefi


    End Function
    ''' <summary>
    ''' Returns early when row 0, column 2 of the grid is below 1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim ma() As Int32
        Dim sR As String
        If D1.Rows(0).Cells(2).Value < 1 Then
            Exit Sub

        End If
        Dim sf As Integer = 0
        ' The first letter of the mode picks the grid column. The amounts in rows 0 and 1 are
        ' summed and multiplied by instalments per year: quarterly 500 plus 100 gives 2400. Modes
        ' E and M both use 12.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then sf = (D1.Rows(0).Cells(3).Value + D1.Rows(1).Cells(3).Value) * 1
        If Mid(ComboMode.Text, 1, 1) = "H" Then sf = (D1.Rows(0).Cells(4).Value + D1.Rows(1).Cells(4).Value) * 2
        If Mid(ComboMode.Text, 1, 1) = "Q" Then sf = (D1.Rows(0).Cells(5).Value + D1.Rows(1).Cells(5).Value) * 4
        If Mid(ComboMode.Text, 1, 1) = "E" Then sf = (D1.Rows(0).Cells(6).Value + D1.Rows(1).Cells(6).Value) * 12
        If Mid(ComboMode.Text, 1, 1) = "M" Then sf = (D1.Rows(0).Cells(7).Value + D1.Rows(1).Cells(7).Value) * 12
        If Mid(ComboMode.Text, 1, 1) = "S" Then sf = (D1.Rows(0).Cells(8).Value + D1.Rows(1).Cells(8).Value) * 1

        ' Characters 7 to 10 of txtDOC are passed, which is the year in a dd/MM/yyyy text.
        ma = perfectDBnew_Part1.af.AgentCommissionMSG(txtPlanCode.Text, ComboPolTerm.Text, ComboPPT.Text, Mid(txtDOC.Text, 7, 4), sf)
        sR = perfectDBnew_Part1.af.AgentCommissionChart(txtPlanCode.Text, ComboPolTerm.Text, ComboPPT.Text, Mid(txtDOC.Text, 7, 4), sf)

        commission.Label1.Text = sR
        commission.Show()
    End Sub
    ''' <summary>
    ''' Reads fixed dd/mm/yyyy dates by character position: 01/01/1985 to 01/03/2014 gives 0 days, 2
    ''' months and 29 years.
    ''' </summary>
    Private Sub calculateage1()
        Dim bday As String = "01/01/1985"
        Dim adate As String = "01/03/2014"
        Dim dateofage As String
        Dim year, moth, days, yearF, mothF, daysF, resultday, resultmoth, resultyear As Integer
        Dim stryear As Double
        Dim strmoth As String = ""
        Dim strday As String = ""
        dateofage = ""
        days = Mid(bday, 1, 2)
        moth = Mid(bday, 4, 2)
        year = Mid(bday, 7, 4)
        daysF = Mid(adate, 1, 2)
        mothF = Mid(adate, 4, 2)
        yearF = Mid(adate, 7, 4)
        resultday = 0
        resultmoth = 0
        resultyear = 0
        ' Borrowing assumes 30 days per month. Months borrow 12 from the year.
        If daysF < days Then
            daysF = daysF + 30
            mothF = mothF - 1

        End If
        resultday = daysF - days
        If mothF < moth Then
            mothF = mothF + 12
            yearF = yearF - 1

        End If
        resultmoth = mothF - moth
        resultyear = yearF - year
        strmoth = resultyear.ToString()
        ' Six or more spare months raise the age by one.
        If resultmoth <= 5 Then
            strday = resultyear.ToString()
        Else
            stryear = Val(resultyear) + 1
            strday = stryear.ToString()

        End If
        ' The rounded age is kept only when it and the completed years are both at least 19.
        ' Otherwise the completed years are used.
        If Val(strday) >= 19 And Val(strmoth) >= 19 Then
            dateofage = Val(strday)

        Else
            dateofage = (Val(strmoth))

        End If
    End Sub
    ''' <summary>
    ''' Any change to the commencement date reloads the plans through ShowPlans.
    ''' </summary>
    Private Sub txtDOC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOC.ValueChanged
        ShowPlans()
    End Sub
End Class
