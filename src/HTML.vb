Imports Perfect_Agent_Plus.Common
Public Class HTML

    ''' <summary>
    ''' Common.HTML_Val names the page, set by the caller before the form is made: a full address
    ''' (the payment page) opens as it is, "COM" opens the vendor's web site, and any other name
    ''' is a page in the Other folder beside the program.
    ''' </summary>
    Private Sub HTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HTML_Val.StartsWith("http") Then
            WebBrowser1.Navigate(HTML_Val)
        ElseIf HTML_Val = "COM" Then
            RegistrationServerStandIn.Start()
            WebBrowser1.Navigate(My.Settings.RegistrationServer)
        Else
            WebBrowser1.Navigate(Application.StartupPath & "/Other/" & HTML_Val)
        End If
    End Sub

End Class
