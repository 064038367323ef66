' Main menu form that routes the user to the other screens. Each button handler follows the same
' sequence: optionally set the shared HTML_Val, create the target form, hide this menu, show the
' target modally, then close the menu once that dialog returns. Closing the menu runs the
' FormClosing handler, which calls Application.Exit unless the close was itself caused by an exit
' call, so returning from any screen ends the run. The Exit button asks for confirmation before
' exiting.
Imports Perfect_Agent_Plus.Common
Public Class MainPageNew

    ''' <summary>
    ''' Raised both by the Me.Close calls in the button handlers and by the user closing the window,
    ''' so either path ends the whole application.
    ''' </summary>
    Private Sub MainPageNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Sub btnClubElig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClubElig.Click
        ' HTML_Val is set before the HTML form is constructed, so the page name is in place
        ' whether that form reads it when built or when shown.
        HTML_Val = "ClubConditions.htm"
        Dim page = New HTML()
        ' Hiding rather than closing keeps this form alive while the modal dialog runs; closing
        ' here would trigger FormClosing and exit before the dialog appeared.
        Me.Hide()
        page.ShowDialog()
        ' Runs only after the dialog returns, and through FormClosing it ends the application.
        Me.Close()
    End Sub

    Private Sub btnClubBene_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClubBene.Click
        HTML_Val = "ClubBenefit.htm"
        Dim page = New HTML()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnGST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGST.Click
        HTML_Val = "servicetax.htm"
        Dim page = New HTML()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        HTML_Val = "AboutUs.htm"
        Dim page = New HTML()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebsite.Click
        ' Unlike the other HTML_Val values this one has no .htm extension; it is handed to the
        ' HTML form unchanged.
        HTML_Val = "COM"
        Dim page = New HTML()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlans.Click
        HTML_Val = "AllPlans.htm"
        Dim page = New HTML()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        ' Screens other than the HTML viewer follow the same hide, modal show, close sequence
        ' without touching HTML_Val.
        Dim page = New Registration()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnReReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReReg.Click
        Dim page = New ReRegistration()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayment.Click
        Dim page = New OnlinePay()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnFeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFeed.Click
        Dim page = New FeedBack()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        Dim page = New SetPass()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnSaveLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLogo.Click
        Dim page = New LogoSet()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim page = New UpdateSoft()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnIntimation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntimation.Click
        Dim page = New Intemation()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnPAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPAP.Click
        Dim page = New PAP()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnPCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPCP.Click
        Dim page = New PCP()
        Me.Hide()
        page.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnPDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDP.Click
        ' Same sequence as the other handlers; despite its name, the variable holds the PDP form.
        Dim exit_ As New PDP()
        Me.Hide()
        exit_.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Only Yes exits; No and Cancel fall through and leave the menu open.
        Select Case MsgBox("Do You Want to Exit the Application ?", MsgBoxStyle.YesNo, "FendaDor")
            Case MsgBoxResult.Yes
                Application.Exit()
            Case MsgBoxResult.No

            Case MsgBoxResult.Cancel

        End Select
    End Sub

End Class
