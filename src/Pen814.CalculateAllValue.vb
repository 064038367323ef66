' Builds a year-by-year premium projection for plan 814 and prices each year, and separately
' paints a cover picture. CalculateAllValue reads its inputs from the form's text boxes. It fills
' DataGridView3 in several passes, and each pass relies on cells written by the passes before it.
' It then feeds every row to AllCal to fill DataGridView1 and summarises that grid into
' DataGridView2. Coverimag composes a fixed-size bitmap from a stored image and shows it in
' PicCover.
Imports Perfect_Agent_Plus.Common
Imports System.Drawing.Drawing2D
Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DataGridView3 cells by index: 1 and 2 hold the term, 3 the age, 4 the yearly budget, 5 to 14
    ''' values returned by PCfromMT, and 15 the bonus rate.
    ''' </summary>
    Private Sub CalculateAllValue()
        ' All three grids are emptied first, so a rerun replaces the rows instead of appending to
        ' them.
        DataGridView3.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        Dim age As Integer = Val(txtAge.Text)
        Dim fromage As Integer = Val(txtFromAge.Text)
        Dim toage As Integer = Val(txtToAge.Text)
        Dim tyear As Integer = 0
        Dim ylyprm As Integer = Val(txtYlyPrmBudget.Text)
        Dim plancode As Integer = 814

        ' One row is added per age from fromage to toage inclusive. If toage is below fromage, no
        ' rows are added and every later loop is skipped, leaving only a totals row of zeros.
        For index As Integer = fromage To toage
            tyear = index - age
            ' Inflation is applied before the row is added, so even the first row is already
            ' inflated, and the result is rounded to Integer: a budget of 10000 at 5 gives 10500,
            ' then 11025.
            ylyprm = ylyprm + ylyprm * Val(txtinflationrate.Text) / 100
            DataGridView3.Rows.Add(plancode, tyear, tyear, age, ylyprm, _
                                    "", "", "", "", "", "", "", "", "", "", "")
        Next
        Dim total1 As Integer = 0

        ' This first pricing pass only supplies each row's cell 8 amount, which the next loop
        ' needs.
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            Dim rtnVal As Double() = perfectDBnew.PlanDB.PCfromMT(plancode, age, Val(DataGridView3.Rows(index).Cells(1).Value), Val(DataGridView3.Rows(index).Cells(2).Value), Val(DataGridView3.Rows(index).Cells(4).Value), 40, "No")
            DataGridView3.Rows(index).Cells(5).Value = rtnVal(7)
            DataGridView3.Rows(index).Cells(8).Value = rtnVal(0)
            total1 = total1 + rtnVal(0)
        Next
        Dim extracash As Integer = 0
        ' Each row's budget is raised by the sum of cell 8 over that row and all rows after it.
        ' With cell 8 values 100, 200 and 300, the rows gain 600, 500 and 300.
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            extracash = total1
            DataGridView3.Rows(index).Cells(4).Value = Val(DataGridView3.Rows(index).Cells(4).Value) + extracash
            total1 = total1 - Val(DataGridView3.Rows(index).Cells(8).Value)
        Next
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            ' The rows are repriced with the raised budgets, which overwrites cells 5 and 8 from
            ' the first pass.
            Dim rtnVal As Double() = perfectDBnew.PlanDB.PCfromMT(plancode, age, Val(DataGridView3.Rows(index).Cells(1).Value), Val(DataGridView3.Rows(index).Cells(2).Value), Val(DataGridView3.Rows(index).Cells(4).Value), 40, "No")
            DataGridView3.Rows(index).Cells(6).Value = rtnVal(6)
            DataGridView3.Rows(index).Cells(5).Value = rtnVal(7)
            DataGridView3.Rows(index).Cells(8).Value = rtnVal(0)
            DataGridView3.Rows(index).Cells(9).Value = rtnVal(1)
            DataGridView3.Rows(index).Cells(10).Value = rtnVal(2)
            DataGridView3.Rows(index).Cells(11).Value = rtnVal(3)
            DataGridView3.Rows(index).Cells(12).Value = rtnVal(4)
            DataGridView3.Rows(index).Cells(13).Value = rtnVal(5)
            DataGridView3.Rows(index).Cells(14).Value = rtnVal(8)
            ' Priced as 814, which Bonus2013 does not know; the rate shown is 914's, as in the cash flow.
            DataGridView3.Rows(index).Cells(15).Value = m.Bonus2013(Val(DataGridView3.Rows(index).Cells(1).Value), plancode + 100)

            total1 = total1 + rtnVal(0)
        Next
        Dim total2 As Integer = 5000000
        Dim prem As Integer = 0
        ' Cell 7 gets the premium that fits under a running allowance of 5000000. With premiums of
        ' 3000000 per row: row 0 gets 3000000, row 1 gets the remaining 2000000, and row 2 is left
        ' blank.
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            prem = Val(DataGridView3.Rows(index).Cells(6).Value)
            total2 = total2 - prem
            If total2 < 0 Then
                If total2 + prem < 0 Then
                Else
                    DataGridView3.Rows(index).Cells(7).Value = total2 + prem
                End If
            Else
                DataGridView3.Rows(index).Cells(7).Value = prem
            End If
        Next

        Dim av As Integer = 0
        Dim tpremium As Integer = 0
        Dim cpay As Integer = 0
        Dim prm As Integer = 0
        Dim trh As Double = 0
        ' CDbl throws if ComboTRH.Text is not numeric.
        trh = CDbl(ComboTRH.Text)
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            av = Val(DataGridView3.Rows(index).Cells(1).Value)
            tyear = Val(DataGridView3.Rows(index).Cells(2).Value)
            tpremium = Val(DataGridView3.Rows(index).Cells(6).Value)
            cpay = Val(DataGridView3.Rows(index).Cells(7).Value)
            prm = Val(DataGridView3.Rows(index).Cells(8).Value)
            ' This call reads cell 8 before the DAB and tax adjustment below changes it, so the
            ' order of these loops matters.
            AllCal.GSF_ENDOW814(plancode + 100, age, av, tyear, DOC.Text, 1, _
                                tpremium, prm, cpay, "Yes", trh, 40, "No", "Y", "No", "No", DataGridView1)
        Next
        ' The summary is made only after every row has been appended to DataGridView1.
        AllCal.DOsummary(DataGridView1, DataGridView2)
        'call for the calculation of DAB
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            Dim rtnVal As Double() = perfectDBnew.PlanDB.calDAB(plancode, age, Val(DataGridView3.Rows(index).Cells(2).Value), Val(DataGridView3.Rows(index).Cells(7).Value))
            ' Rows left blank by the allowance give Val 0 as the cell 7 amount. Math.Round rounds
            ' halves to even.
            DataGridView3.Rows(index).Cells(8).Value = Math.Round((Val(DataGridView3.Rows(index).Cells(8).Value) + rtnVal(0)) * FirstYear_Tax)
            DataGridView3.Rows(index).Cells(9).Value = Math.Round((Val(DataGridView3.Rows(index).Cells(9).Value) + rtnVal(1)) * FirstYear_Tax)
            DataGridView3.Rows(index).Cells(10).Value = Math.Round((Val(DataGridView3.Rows(index).Cells(10).Value) + rtnVal(2)) * FirstYear_Tax)
            DataGridView3.Rows(index).Cells(11).Value = Math.Round((Val(DataGridView3.Rows(index).Cells(11).Value) + rtnVal(3)) * FirstYear_Tax)
            DataGridView3.Rows(index).Cells(12).Value = Math.Round((Val(DataGridView3.Rows(index).Cells(12).Value) + rtnVal(4)) * FirstYear_Tax)
            ' Cell 13 gets no DAB amount and is only scaled.
            DataGridView3.Rows(index).Cells(13).Value = Math.Round((Val(DataGridView3.Rows(index).Cells(13).Value)) * FirstYear_Tax)
        Next

        Dim total3 As Integer = 0
        Dim total4 As Integer = 0
        Dim total5 As Integer = 0
        Dim total6 As Integer = 0
        Dim total7 As Integer = 0
        Dim total8 As Integer = 0
        Dim total9 As Integer = 0
        Dim total10 As Integer = 0
        Dim total11 As Integer = 0
        ' Cells 5 to 13 are summed with rounding to Integer at each step. The totals row is added
        ' after this loop, so it never counts itself.
        For index As Integer = 0 To DataGridView3.Rows.Count() - 1
            total3 = total3 + Val(DataGridView3.Rows(index).Cells(5).Value)
            total4 = total4 + Val(DataGridView3.Rows(index).Cells(6).Value)
            total5 = total5 + Val(DataGridView3.Rows(index).Cells(7).Value)
            total6 = total6 + Val(DataGridView3.Rows(index).Cells(8).Value)
            total7 = total7 + Val(DataGridView3.Rows(index).Cells(9).Value)
            total8 = total8 + Val(DataGridView3.Rows(index).Cells(10).Value)
            total9 = total9 + Val(DataGridView3.Rows(index).Cells(11).Value)
            total10 = total10 + Val(DataGridView3.Rows(index).Cells(12).Value)
            total11 = total11 + Val(DataGridView3.Rows(index).Cells(13).Value)
        Next
        ' The totals row must stay last, and ShowTwoParts runs only after it exists.
        DataGridView3.Rows.Add("", "", "", "", "", total3, total4, total5, total6, total7, total8, total9, total10, total11, "", "")
        ShowTwoParts()
    End Sub

    Private Sub Coverimag()
        Dim baseImg = images.PicWhole1.Image
        Dim bm As New Bitmap(735, 917)
        Dim baseGp As Graphics = Graphics.FromImage(bm)
        baseGp.Clear(Color.YellowGreen)
        Dim lineColor As New Pen(Color.Black, 2)
        lineColor.Dispose()
        lineColor = New Pen(Color.Yellow, 17)
        Dim fillbox As New Bitmap(735, 917)
        ' R1's image is copied at one pixel to one pixel, cropped to 735 by 917.
        Using g2 = Graphics.FromImage(fillbox)
            Dim dr As New Rectangle(0, 0, 735, 917)
            Dim sr As New Rectangle(0, 0, 735, 917)
            g2.DrawImage(images.R1.Image, dr, sr, GraphicsUnit.Pixel)
        End Using
        ' The yellow-green background shows through wherever fillbox stayed transparent.
        baseGp.DrawImage(fillbox, 0, 0, 735, 917)
        baseGp.Dispose()
        lineColor.Dispose()
        ' bm is handed to PicCover, so it is not disposed here.
        PicCover.Image = bm
    End Sub

End Class
