' Builds a cover picture and a list of feature lines for this form, formats digit strings with
' commas, and guards a save action. Coverimag layers two source images onto a new bitmap and swaps
' it into PicCover. PlanFeaturs fills the form's Lines array. Button1_Click goes on to
' ShowPlanSave only when DataGridView2 holds enough rows.
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Color
Imports System.Drawing.Graphics

Partial Public Class So814
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups a digit string with the last three digits together and pairs before them, so
    ''' "1234567" becomes "12,34,567". Strings of three or fewer characters come back unchanged, and
    ''' lengths above 12 return "".
    ''' </summary>
    Private Function IC(ByVal a As String)
        Dim d As String = ""
        If a.Length = 0 Then d = a
        If a.Length = 1 Then d = a
        If a.Length = 2 Then d = a
        If a.Length = 3 Then d = a
        ' Odd and even lengths need separate splits because the leading group holds one or two
        ' digits, e.g. "123456" gives "1,23,456".
        If a.Length = 4 Then d = Mid(a, 1, 1) + "," + Mid(a, 2, 3)
        If a.Length = 5 Then d = Mid(a, 1, 2) + "," + Mid(a, 3, 3)
        If a.Length = 6 Then d = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 3)
        If a.Length = 7 Then d = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 3)
        If a.Length = 8 Then d = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 3)
        If a.Length = 9 Then d = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 3)
        If a.Length = 10 Then d = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 3)
        If a.Length = 11 Then d = Mid(a, 1, 2) + "," + Mid(a, 3, 2) + "," + Mid(a, 5, 2) + "," + Mid(a, 7, 2) + "," + Mid(a, 9, 3)
        If a.Length = 12 Then d = Mid(a, 1, 1) + "," + Mid(a, 2, 2) + "," + Mid(a, 4, 2) + "," + Mid(a, 6, 2) + "," + Mid(a, 8, 2) + "," + Mid(a, 10, 3)
        Return d

    End Function

    Private Sub Coverimag()
        ' The 735x917 canvas is first filled with YellowGreen, so any area the copied image does
        ' not cover stays that colour.
        Dim bm2 As Image = images.PicEndo2.Image
        Dim bm As New Bitmap(735, 917)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.YellowGreen)

        Dim blackPen As New Pen(Color.Black, 2)
        Dim ypen As New Pen(Color.Yellow, 17)

        Dim bitMap As New Bitmap(735, 917)
        Dim newG As Graphics = Graphics.FromImage(bitMap)

        Try
            Dim sourceRect As New Rectangle(0, 0, 735, 917)
            Dim destRect As New Rectangle(0, 0, 735, 917)

            ' Copies the top-left 735x917 pixels of PicMain into a bitmap of the same size, which
            ' is then drawn onto the canvas at the origin.
            newG.DrawImage(images.PicMain.Image, destRect, sourceRect, GraphicsUnit.Pixel)
        Finally
            If Not newG Is Nothing Then
                DirectCast(newG, IDisposable).Dispose()
            End If
        End Try

        g.DrawImage(bitMap, 0, 0, 735, 917)

        Dim bitMap2 As New Bitmap(617, 218)
        Dim newG2 As Graphics = Graphics.FromImage(bitMap2)
        Try
            Dim sourceRect2 As New Rectangle(0, 0, 617, 218)
            Dim destRect2 As New Rectangle(0, 0, 617, 218)

            newG2.DrawImage(bm2, destRect2, sourceRect2, GraphicsUnit.Pixel)
        Finally
            If Not newG2 Is Nothing Then
                DirectCast(newG2, IDisposable).Dispose()
            End If
        End Try
        ' The 617x218 region from PicEndo2 is drawn at (70,155), on top of the main image.
        g.DrawImage(bitMap2, 70, 155, 617, 218)
        g.Dispose()
        blackPen.Dispose()
        ypen.Dispose()
        bitMap.Dispose()
        bitMap2.Dispose()

        ' The old cover image is disposed only after PicCover holds the new bitmap, so the control
        ' never shows a disposed image.
        Dim oldCover As Image = PicCover.Image
        PicCover.Image = bm
        If oldCover IsNot Nothing Then oldCover.Dispose()
    End Sub
    Private Sub PlanFeaturs()
        ' Writes indices 0 to 14, so Lines needs at least 15 elements; the empty strings act as
        ' blank spacer lines.
        Lines(0) = "Jeevan Kiran "
        Lines(1) = ""
        Lines(2) = "Advantages"
        Lines(3) = "*  Regular Income return based on your choice."
        Lines(4) = ""
        Lines(5) = "*  20 time Regular Income returns during the plan period."
        Lines(6) = ""
        Lines(7) = "*  Availability of risk cover even after completion  of premium payment."
        Lines(8) = ""
        Lines(9) = "*  With Accidental Risk Cover ."
        Lines(10) = ""
        Lines(11) = "* Comfort plan for an age bracket of 8 to 53 years."
        Lines(12) = ""
        Lines(13) = ""
        Lines(14) = ""

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim u As Integer
        u = DataGridView2.Rows.Count
        ' With fewer than four grid rows, an error box with q.strCompany as its caption is shown
        ' and nothing is saved.
        If u < 4 Then MsgBox("Please Calculate All Value.", MsgBoxStyle.Critical, q.strCompany) : Exit Sub
        ShowPlanSave()

    End Sub

End Class
