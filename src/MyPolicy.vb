''' <summary>
''' Certificate policy that accepts a server certificate only when the reported problem code is
''' zero, rejecting every other code.
''' </summary>
Public Class MyPolicy
    Implements System.Net.ICertificatePolicy

    Public Function CheckValidationResult(ByVal srvPoint As System.Net.ServicePoint, ByVal cert As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal request As System.Net.WebRequest, ByVal certificateProblem As Integer) As Boolean Implements System.Net.ICertificatePolicy.CheckValidationResult

        Return certificateProblem = 0

    End Function
End Class
