Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advance premium (yearly and half-yearly modes only, as CB_ADVPrm allows): the modal premium
    ''' times the number of instalments paid in advance (txtAdvPrmCount).
    ''' </summary>
    Private Sub movedatatoadvprm()
        txtAdvPrm.Text = Val(txtPrm.Text) * Val(txtAdvPrmCount.Text)
    End Sub

    ''' <summary>
    ''' Starts an age-extra calculation: AgeExtraCal reads plan, term and entry age from this form
    ''' and hands its rate back through m.AgeExtraRate, so the rate of an earlier proposal is cleared
    ''' first.
    ''' </summary>
    Private Sub MoveDataToAgeExtraForm()
        m.AgeExtraRate = 0
    End Sub

End Class
