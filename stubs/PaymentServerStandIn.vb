' Stand-in for the payment gateway (Pay.php) that OnlinePay opens in the HTML form. It takes no
' payment and answers that the software stays unpaid. My.Settings.PaymentServer points the
' code's address at it; OnlinePay starts it.
Imports System.Net

Public Class PaymentServerStandIn
    Inherits LocalHttpStandIn

    Private Shared ReadOnly server As New PaymentServerStandIn

    Public Shared Sub Start()
        server.Listen(My.Settings.PaymentServer)
    End Sub

    Protected Overrides Function Answer(ByVal request As HttpListenerRequest) As String
        Return "<html><body><h3>Unpaid.</h3><p>No payment was made; the software stays unpaid.</p></body></html>"
    End Function
End Class
