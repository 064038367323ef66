' Loads the online current-NAV page into WebBrowser1 when the form opens, showing Waitpic
' meanwhile. Two Load handlers and the DocumentCompleted handler can each hide Waitpic again.
Imports Perfect_Agent_Plus.X
Public Class NAV

    Private Sub NAV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Main.CheckKey runs before Waitpic is shown or any page is requested.
        Main.CheckKey()

        Waitpic.Visible = True
        APNEW(WebBrowser1, "https://customer.onlinelic.in/LICEPS/portlets/visitor/CurrentNAV/CurrentNAVDay/CurrentNAVDayController.jpf", "", "G", "")
        waitplease(WebBrowser1)

        ' The same page is requested and waited on a second time.
        APNEW(WebBrowser1, "https://customer.onlinelic.in/LICEPS/portlets/visitor/CurrentNAV/CurrentNAVDay/CurrentNAVDayController.jpf", "", "G", "")
        waitplease(WebBrowser1)

    End Sub
    Private Sub DocL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Waitpic.Visible = False
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Runs for each completed document, so Waitpic hides once a page finishes.
        Waitpic.Visible = False
    End Sub

End Class
