' Looks up a branch by loading an online branch page in the embedded browser and then sending the
' typed value to it, showing a wait image during each load.
Imports Perfect_Agent_Plus.X
Public Class BranchL

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Main.CheckKey()
        Waitpic.Visible = True
        APNEW(WebBrowser1, "https://customer.onlinelic.in/MobileWeb/getBranch.jsp", "", "G", "")
        waitplease(Me.WebBrowser1)
        ' The first page's DocumentCompleted handler hid the image, so it is shown again.
        Waitpic.Visible = True
        ' Passes the first page's address along with a brn_r field taken from txt1.
        APNEW(WebBrowser1, "https://customer.onlinelic.in/MobileWeb/GetBranch", "https://customer.onlinelic.in/MobileWeb/getBranch.jsp", "P", "brn_r=" & txt1.Text)
        waitplease(Me.WebBrowser1)

    End Sub

    Private Sub BranchL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Waitpic.Visible = False
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Waitpic.Visible = False
    End Sub
End Class
