Imports System.ComponentModel

''' <summary>
''' A WebBrowser that also tells the address a new window would open, so that the page can be
''' kept in this window.
''' </summary>
Public Class MyWebBrowser
    Inherits WebBrowser

    Public Event NewWindowExtended(ByVal sender As Object, ByVal e As WebBrowserNewWindowExtendedEventArgs)

    Public Class WebBrowserNewWindowExtendedEventArgs
        Inherits CancelEventArgs
        Public Property Url As String
    End Class

    Protected Overrides Sub OnNewWindow(ByVal e As CancelEventArgs)
        Dim ext As New WebBrowserNewWindowExtendedEventArgs With {.Url = StatusText}
        RaiseEvent NewWindowExtended(Me, ext)
        e.Cancel = e.Cancel OrElse ext.Cancel
        MyBase.OnNewWindow(e)
    End Sub
End Class
