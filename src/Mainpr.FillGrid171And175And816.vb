' Three routines write the txtSA and txtPrm text into row 0 of D1, set the flag in column 0 of
' rows 1, 3 and 4 to False, and then call dototals so the totals reflect these changes. Only
' FillGrid171 can leave row 2 flagged and fill in its amounts.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub FillGrid171()

        D1.Item(2, 1).Value = 0

        D1.Item(0, 1).Value = False

        D1.Item(2, 0).Value = txtSA.Text
        D1.Item(8, 0).Value = txtPrm.Text

        ' Row 2 is unflagged when txtNBD is outside 18–50 or txtNBD plus the term exceeds 60; e.g.
        ' 45 and 20 give 65.
        If (Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50) Or (Val(txtNBD.Text) + Val(ComboPolTerm.Text)) > 60 Then
            D1.Item(0, 2).Value = False
        End If

        Dim krp As Double
        krp = 0
        If D1.Item(0, 2).Value = True Then
            caltermriderRateSP()
            D1.Item(2, 2).Value = txtSA.Text
            ' caltermriderRateSP runs before TRiderRate is read; 200000 at rate 2.5 per thousand
            ' rounds to 500.
            krp = Math.Round((Val(txtSA.Text) * TRiderRate) / 1000)
            D1.Item(8, 2).Value = krp
        End If

        ' A term of 5 overrides the outcome above, so row 2 always ends unflagged with zero
        ' amounts.
        If Val(ComboPolTerm.Text) = 5 Then
            D1.Item(0, 2).Value = False
            D1.Item(2, 2).Value = 0
            D1.Item(8, 2).Value = 0
        End If

        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        dototals()

    End Sub
    ''' <summary>
    ''' Unlike FillGrid171, row 2 is unflagged whatever the inputs, and column 3 of row 0 is zeroed.
    ''' </summary>
    Private Sub FillGrid175()

        D1.Item(2, 1).Value = 0

        D1.Item(0, 1).Value = False

        D1.Item(2, 0).Value = txtSA.Text
        D1.Item(3, 0).Value = 0
        D1.Item(8, 0).Value = txtPrm.Text

        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False

        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        dototals()

    End Sub
    Private Sub FillGrid816()

        D1.Item(2, 1).Value = 0

        D1.Item(0, 1).Value = False

        D1.Item(2, 0).Value = txtSA.Text
        D1.Item(3, 0).Value = 0
        D1.Item(8, 0).Value = txtPrm.Text

        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False

        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        dototals()

    End Sub

End Class
