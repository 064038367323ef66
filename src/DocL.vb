''' <summary>
''' Clicking the button passes two doctor-locator pages to X.APNEW in turn, the second with a
''' station field built from txt1, and shows Waitpic meanwhile; every finished browser document
''' hides Waitpic.
''' </summary>
Public Class DocL
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        main.CheckKey()
        Waitpic.Visible = True
        X.APNEW(WebBrowser1, "https://customer.onlinelic.in/LICEPS/portlets/visitor/DoctorLocator/begin.do", "", "G", "")
        X.waitplease(WebBrowser1)
        ' Shown again, since the first page's completion event may have hidden it.
        Waitpic.Visible = True
        ' An empty txt1 still sends an empty station value.
        X.APNEW(WebBrowser1, "https://customer.onlinelic.in/LICEPS/portlets/visitor/DoctorLocator/getDoctorsList.do", "https://customer.onlinelic.in/LICEPS/portlets/visitor/DoctorLocator/begin.do", "P", "{actionForm.station}=" & txt1.Text)
        X.waitplease(WebBrowser1)
    End Sub

   
    Private Sub DocL_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Waitpic.Visible = False

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Waitpic.Visible = False
    End Sub
End Class
