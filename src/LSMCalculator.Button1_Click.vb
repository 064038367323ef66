' On a button click, calls docalculations14 with fixed inputs, then shows four members in a
' message box.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        StatusCode = "21"
        docalculations14("121212121", "14", "25", "25", "200000", "Y", "12/12/2005", "12/2015")
        ' The values are joined by runs of spaces, so they appear on one line.
        MsgBox(VestedBonus & "     " & SV & "    " & LV & "    " & MV)
    End Sub
End Class
