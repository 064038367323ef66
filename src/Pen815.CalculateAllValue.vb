' Builds a schedule of plan 815 policies in DataGridView3, one row per target age. It prices each
' row through PlanDB, folds later rows' amounts into earlier premiums and reprices, then limits
' column 7 to a shared 5,000,000 pool. Each row goes to AllCal with DataGridView1 before DoSummary
' fills DataGridView2. Finally it adds the calDAB amounts, applies the first-year tax factor,
' appends a totals row and calls ShowTwoParts; Coverimag separately redraws PicCover.
Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    'Function for calculation of all value
    Private Sub CalculateAllValue()
        Dim i As Integer

        ' All three grids are cleared so that a rerun does not append to rows from the last run.
        DataGridView3.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim iAge As Integer = Val(txtAge.Text)
        Dim MinId As Integer = Val(txtFromAge.Text)
        Dim MaxId As Integer = Val(txtToAge.Text)
        Dim term As Integer = 0

        'get minimum premium budget
        Dim premBudget As Integer = Val(txtYlyPrmBudget.Text)

        Dim planid1 As Integer
        'calculate term
        planid1 = 815
        ' There is one row per age from MinId to MaxId inclusive, so age 30 with a range of 40 to
        ' 42 gives terms 10, 11 and 12. If MaxId is below MinId, no rows are made and only the
        ' totals row appears.
        For id = MinId To MaxId
            term = id - iAge
            ' The budget compounds before the first row is added and is stored back as an Integer
            ' each time. For example, 100000 at 5 gives 105000 and then 110250.
            premBudget = premBudget + premBudget * Val(txtinflationrate.Text) / 100

            ' Columns 1 and 2 both take the term and column 4 takes the budget. The blank cells
            ' are filled by the passes below.
            DataGridView3.Rows.Add(planid1, term, term, iAge, premBudget, "", "", "", "", "", "", "", "", "", "", "")
        Next

        'show data in datagridview3
        Dim results1() As Double
        Dim totYearlytamtatendu As Integer = 0

        ' The first pricing pass only gathers column 8 and its total, which the next loop spreads
        ' across the rows.
        For i = 0 To DataGridView3.Rows.Count - 1
            results1 = perfectDBnew.PlanDB.PCfromMT(planid1, iAge, Val(DataGridView3.Rows(i).Cells(1).Value), Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(4).Value), 40, "No")
            DataGridView3.Rows(i).Cells(5).Value = results1(7)
            DataGridView3.Rows(i).Cells(8).Value = results1(0)
            totYearlytamtatendu = totYearlytamtatendu + results1(0)
        Next

        'update premium
        Dim extraamtforprm As Integer = 0
        ' Each row's premium grows by the sum of column 8 from that row to the end. With values
        ' 10, 20 and 30, rows get +60, +50 and +30.
        For i = 0 To DataGridView3.Rows.Count - 1
            extraamtforprm = totYearlytamtatendu
            DataGridView3.Rows(i).Cells(4).Value = Val(DataGridView3.Rows(i).Cells(4).Value) + extraamtforprm
            totYearlytamtatendu = totYearlytamtatendu - Val(DataGridView3.Rows(i).Cells(8).Value)
        Next

        ' The second pass reprices using the adjusted premiums and fills columns 5 to 15.
        For i = 0 To DataGridView3.Rows.Count - 1

            results1 = perfectDBnew.PlanDB.PCfromMT(planid1, iAge, Val(DataGridView3.Rows(i).Cells(1).Value), Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(4).Value), 40, "No")

            DataGridView3.Rows(i).Cells(6).Value = results1(6)
            DataGridView3.Rows(i).Cells(5).Value = results1(7)

            DataGridView3.Rows(i).Cells(8).Value = results1(0)
            DataGridView3.Rows(i).Cells(9).Value = results1(1)
            DataGridView3.Rows(i).Cells(10).Value = results1(2)
            DataGridView3.Rows(i).Cells(11).Value = results1(3)
            DataGridView3.Rows(i).Cells(12).Value = results1(4)
            DataGridView3.Rows(i).Cells(13).Value = results1(5)
            DataGridView3.Rows(i).Cells(14).Value = results1(8)
            ' Priced as 815, which Bonus2013 does not know; the rate shown is 915's, as in the cash flow.
            DataGridView3.Rows(i).Cells(15).Value = m.Bonus2013(Val(DataGridView3.Rows(i).Cells(1).Value), planid1 + 100)
            totYearlytamtatendu = totYearlytamtatendu + results1(0)
        Next

        ' update maturity per cent
        Dim planfaceamt As Integer = 5000000
        Dim prmPayTerm As Integer = 0
        ' Column 6 draws on a running pool of 5,000,000. For example, 3,000,000 and then 2,500,000
        ' give 3,000,000 and 2,000,000 in column 7, and later rows keep their blank cell, which
        ' Val reads as 0.
        For i = 0 To DataGridView3.Rows.Count - 1
            prmPayTerm = Val(DataGridView3.Rows(i).Cells(6).Value)
            planfaceamt = planfaceamt - prmPayTerm
            If planfaceamt < 0 Then
                If planfaceamt + prmPayTerm >= 0 Then
                    DataGridView3.Rows(i).Cells(7).Value = planfaceamt + prmPayTerm

                End If
            Else
                DataGridView3.Rows(i).Cells(7).Value = prmPayTerm
            End If
        Next

        Dim membid_J1 As Integer = 0
        Dim membid_id1 As Integer = 0
        Dim PPT1 As Integer = 0
        Dim PAmt1 As Integer = 0
        Dim suma1 As Integer = 0
        Dim TRH As Double


        ' CType raises an exception on non-numeric ComboTRH text, unlike the Val reads elsewhere,
        ' which give 0.
        TRH = CType(ComboTRH.Text, Double)
        For i = 0 To DataGridView3.Rows.Count - 1
            membid_J1 = Val(DataGridView3.Rows(i).Cells(1).Value)
            membid_id1 = Val(DataGridView3.Rows(i).Cells(2).Value)
            PPT1 = Val(DataGridView3.Rows(i).Cells(6).Value)
            PAmt1 = Val(DataGridView3.Rows(i).Cells(7).Value)
            suma1 = Val(DataGridView3.Rows(i).Cells(8).Value)
            ' The plan id is passed as 915, not 815, matching the Bonus2013 call above.
            AllCal.GSF_ENDOW815(planid1 + 100, iAge, membid_J1, membid_id1, DOC.Text, 1, PPT1, suma1, PAmt1, "Yes", TRH, 40, "No", "Y", "No", "No", DataGridView1)

        Next i
        ' This runs once, after every row has been passed to GSF_ENDOW815 with DataGridView1.
        Call AllCal.DOsummary(DataGridView1, DataGridView2)

        ' The calDAB amounts are added to columns 8 to 12 before the tax factor is applied. Column
        ' 13 is only scaled, and every result is rounded.
        For i = 0 To DataGridView3.Rows.Count - 1
            Dim values3() As Double
            values3 = perfectDBnew.PlanDB.calDAB(planid1, iAge, Val(DataGridView3.Rows(i).Cells(2).Value), Val(DataGridView3.Rows(i).Cells(7).Value))
            DataGridView3.Rows(i).Cells(8).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(8).Value) + values3(0)) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(9).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(9).Value) + values3(1)) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(10).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(10).Value) + values3(2)) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(11).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(11).Value) + values3(3)) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(12).Value = Math.Round((Val(DataGridView3.Rows(i).Cells(12).Value) + values3(4)) * Common.FirstYear_Tax)
            DataGridView3.Rows(i).Cells(13).Value = Math.Round(Val(DataGridView3.Rows(i).Cells(13).Value) * Common.FirstYear_Tax)
        Next i


        Dim prem As Integer = 0
        Dim fa As Integer = 0
        Dim comm As Integer = 0
        Dim dbf1 As Integer = 0
        Dim dbf2 As Integer = 0
        Dim dbf3 As Integer = 0
        Dim ubi As Integer = 0
        Dim fv As Integer = 0
        Dim tot_prem As Integer = 0
        ' The sums are kept as Integers, and blank cells count as 0.
        For i = 0 To DataGridView3.Rows.Count - 1
            prem = prem + Val(DataGridView3.Rows(i).Cells(5).Value)
            fa = fa + Val(DataGridView3.Rows(i).Cells(6).Value)
            comm = comm + Val(DataGridView3.Rows(i).Cells(7).Value)
            dbf1 = dbf1 + Val(DataGridView3.Rows(i).Cells(8).Value)
            dbf2 = dbf2 + Val(DataGridView3.Rows(i).Cells(9).Value)
            dbf3 = dbf3 + Val(DataGridView3.Rows(i).Cells(10).Value)
            ubi = ubi + Val(DataGridView3.Rows(i).Cells(11).Value)
            fv = fv + Val(DataGridView3.Rows(i).Cells(12).Value)
            tot_prem = tot_prem + Val(DataGridView3.Rows(i).Cells(13).Value)
        Next i
        ' The totals row is added after all passes, so none of the loops above price it.
        DataGridView3.Rows.Add("", "", "", "", "", prem, fa, comm, dbf1, dbf2, dbf3, ubi, fv, tot_prem, "", "")

        ShowTwoParts()
    End Sub
    ''' <summary>
    ''' Copies the top-left 735 by 917 pixels of images.R2.Image into a same-sized bitmap and sets
    ''' it as PicCover's image. The yellow-green fill shows only where that image is transparent or
    ''' smaller.
    ''' </summary>
    Private Sub Coverimag()
        Dim I1 As Image

        I1 = images.PicWhole1.Image

        Dim bmp As New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.YellowGreen)

        Dim TextPen As New Pen(Drawing.Color.Black, 2.0F)
        Dim p2 As New Pen(Drawing.Color.Yellow, 17)

        Dim bm As New Bitmap(735, 917)
        Using graphic As Graphics = Graphics.FromImage(bm)
            Dim destRectangle As Rectangle = New Rectangle(0, 0, 735, 917)
            Dim sourceRectangle As Rectangle = New Rectangle(0, 0, 735, 917)
            graphic.DrawImage(images.R2.Image, destRectangle, sourceRectangle, GraphicsUnit.Pixel)
        End Using
        g.DrawImage(bm, 0, 0, 735, 917)
        bm.Dispose()
        g.Dispose()
        TextPen.Dispose()
        p2.Dispose()
        ' The old image is disposed only after the new one is assigned, so PicCover never holds a
        ' disposed image.
        Dim oldCover As Image = Me.PicCover.Image
        Me.PicCover.Image = bmp
        If oldCover IsNot Nothing Then oldCover.Dispose()

    End Sub

End Class
