Imports System.Math
Imports System.Net
Module Module2
    Class n
        'Parmameter ///////////////////////////////////////////////////////////////////////////////////////////////
        Shared Function InternetConnection() As Boolean
            ' Runs synchronously, so the calling thread waits until a response arrives or the
            ' request times out. The web host asked is the vendor's site, the setting RegistrationServer
            ' (here the stand-in on this machine, started as HTML starts it).
            RegistrationServerStandIn.Start()
            Dim request As WebRequest = WebRequest.Create(My.Settings.RegistrationServer)

            ' Any exception, including DNS failure or an HTTP error status, counts as no
            ' connection.
            Try
                Dim response As WebResponse = request.GetResponse()

                ' Closing releases the pooled connection; unclosed responses can exhaust the
                ' per-host limit and stall later checks.
                response.Close()
                request = Nothing
                Return True
            Catch ex As Exception
                request = Nothing

                Return False

            End Try
        End Function
        Public Shared c As Boolean   'A05
        Public Shared d As Boolean   'A05
        Public Shared e As Boolean   'IF EXIST DP for Son   
        Public Shared f As Boolean   'IF EXIST DP for Daughter   
        Public Shared g As Boolean   'IF EXIST INB  
        Public Shared h As Boolean   'IF EXIST INB
        Public Shared i As Boolean   'IF EXIST INB
        Public Shared j As Boolean   'IF EXIST INB
        Public Shared k As Boolean   'IF EXIST INB
        ''' <summary>
        ''' Bound 27 gives 28 flags, indexes 0 to 27.
        ''' </summary>
        Public Shared P(27) As Boolean 'Check like n.P(07)
        Public Shared ARPItitle As String = ""
        Public Shared ARPIname As String = ""
        Public Shared ARPIdob As String = ""
        Public Shared ARPIage As Integer = 0
        Public Shared CB014 As Boolean = False
        Public Shared CB149 As Boolean = False
        Public Shared CB005 As Boolean = False
        Public Shared TPR As Double = 0    'Taxable Premium Rate
        Public Shared TaxRate As Double = 0  'Tax Rate
    End Class
End Module
