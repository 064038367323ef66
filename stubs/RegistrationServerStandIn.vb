' Stand-in for the vendor's registration (licence) server, which NewFormMain2017, Registration,
' ReRegistration and OnlinePay call (register.php, search.php, androidReg.php and the PCP count).
' It always refuses: no registration is made or found, no branch is known, no date is given.
' My.Settings.RegistrationServer points the code's addresses at it; the forms start it.
Imports System.Net

Public Class RegistrationServerStandIn
    Inherits LocalHttpStandIn

    Private Shared ReadOnly server As New RegistrationServerStandIn

    Public Shared Sub Start()
        server.Listen(My.Settings.RegistrationServer)
    End Sub

    Protected Overrides Function Answer(ByVal request As HttpListenerRequest) As String
        ' Registration reads "division|sales id" for a branch code, "0|..." when there is none.
        If request.Url.AbsolutePath.EndsWith("search.php") Then
            Return "0|0"
        End If
        ' OnlinePay reads "F11111|..." for a registered copy, "N00000" for none.
        If request.QueryString("t") = "ShowOnlyID" Then
            Return "N00000"
        End If
        Return "<html><body><h3>Registration refused.</h3><p>No registration is made or found here.</p></body></html>"
    End Function
End Class
