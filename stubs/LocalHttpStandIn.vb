' Base of the stand-ins for the vendor's web servers (stubs/RegistrationServerStandIn.vb,
' stubs/PaymentServerStandIn.vb): a small HTTP server (System.Net.HttpListener) on this machine's
' loopback address, which answers every request with the page that Answer gives.
Imports System.Net
Imports System.Text

Public MustInherit Class LocalHttpStandIn
    Private listener As HttpListener

    ''' <summary>
    ''' Starts serving at address (the setting, e.g. "http://127.0.0.1:47801"). Nothing happens
    ''' when it already serves, when the address is not this machine, or when another copy of the
    ''' program serves there already.
    ''' </summary>
    Protected Sub Listen(ByVal address As String)
        If listener IsNot Nothing Then
            Exit Sub
        End If
        Dim place As New Uri(address)
        If Not place.IsLoopback Then
            Exit Sub
        End If
        Dim l As New HttpListener()
        l.Prefixes.Add(place.GetLeftPart(UriPartial.Authority) & "/")
        Try
            l.Start()
        Catch ex As Exception
            Exit Sub
        End Try
        listener = l
        ' Mono keeps a connection taken until its response is closed, which the callers never do.
        ServicePointManager.FindServicePoint(place).ConnectionLimit = 1000
        listener.BeginGetContext(AddressOf Received, Nothing)
    End Sub

    ''' <summary>
    ''' The page sent back for request.
    ''' </summary>
    Protected MustOverride Function Answer(ByVal request As HttpListenerRequest) As String

    Private Sub Received(ByVal result As IAsyncResult)
        Dim context As HttpListenerContext
        Try
            context = listener.EndGetContext(result)
        Catch ex As Exception
            Exit Sub
        End Try
        listener.BeginGetContext(AddressOf Received, Nothing)
        Dim page() As Byte = Encoding.UTF8.GetBytes(Answer(context.Request))
        context.Response.ContentType = "text/html; charset=utf-8"
        context.Response.ContentLength64 = page.Length
        context.Response.OutputStream.Write(page, 0, page.Length)
        context.Response.Close()
    End Sub
End Class
