''' <summary>
''' Class File for All URLS
''' </summary>
Public Class AllURLS

End Class
