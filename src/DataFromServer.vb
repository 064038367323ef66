''' <summary>
''' Settings / Data From Server. The server and its data are not in this source, so the page only says so.
''' </summary>
Public Class DataFromServer

End Class
